' Declares the controls of a panel class that derives from GraphicPanel: shape controls, panels,
' set buttons, labels, state labels, one combo box and one standard panel, each held in a Friend
' WithEvents field. Because each field is WithEvents, a Handles clause that names it attaches to
' whichever instance the field holds at that moment, and assigning a new instance moves those
' handlers to it. The components container and the private fields in the Port Connection region
' are state shared by every partial part of the class.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DTX2T2PanelRev11
    Inherits GraphicPanel

    ''' <summary>
    ''' An IContainer disposes every component added to it when the container itself is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field is Nothing until an instance is assigned, so reading a member through
    ''' it before then raises a NullReferenceException. Friend scope lets any code in the same
    ''' assembly reach the control, not only this class.
    ''' </summary>
    Friend WithEvents _ShapeControl28 As MyShapeControl
    ''' <summary>
    ''' Typed as MyControls.MyPanel, from a separate namespace, unlike Panel1 at the end of the
    ''' list, which is the standard Windows Forms Panel.
    ''' </summary>
    Friend WithEvents pnlRfPart As MyControls.MyPanel
    ''' <summary>
    ''' Assigning a different SetButton to this field detaches the Handles-based handlers from the
    ''' old button and attaches them to the new one.
    ''' </summary>
    Friend WithEvents sbtRfPart As SetButton
    Friend WithEvents _ShapeControl35 As MyShapeControl
    Friend WithEvents _ShapeControl19 As MyShapeControl
    Friend WithEvents _ShapeControl17 As MyShapeControl
    Friend WithEvents _ShapeControl18 As MyShapeControl
    Friend WithEvents _ShapeControl16 As MyShapeControl
    Friend WithEvents _ShapeControl15 As MyShapeControl
    Friend WithEvents pnlModulator As MyControls.MyPanel
    Friend WithEvents sbtModulator As SetButton
    Friend WithEvents MyShapeControl2 As MyShapeControl
    Friend WithEvents MyShapeControl3 As MyShapeControl
    Friend WithEvents MyShapeControl4 As MyShapeControl
    Friend WithEvents Label70 As Label
    Friend WithEvents MyShapeControl5 As MyShapeControl
    Friend WithEvents MyShapeControl7 As MyShapeControl
    Friend WithEvents MyShapeControl6 As MyShapeControl
    Friend WithEvents Label71 As Label
    Friend WithEvents Label72 As Label
    ''' <summary>
    ''' StateLabel fields are a type distinct from Label, so code that treats these controls as
    ''' Label must not assume the two types are interchangeable.
    ''' </summary>
    Friend WithEvents StateLabel45 As StateLabel
    Friend WithEvents pnlLiteProfile As MyControls.MyPanel
    Friend WithEvents Label8 As Label
    Friend WithEvents StateLabel3 As StateLabel
    Friend WithEvents MyShapeControl1 As MyShapeControl
    Friend WithEvents MyShapeControl8 As MyShapeControl
    Friend WithEvents Label17 As Label
    Friend WithEvents MyShapeControl9 As MyShapeControl
    Friend WithEvents MyShapeControl10 As MyShapeControl
    Friend WithEvents Label24 As Label
    Friend WithEvents MyShapeControl11 As MyShapeControl
    Friend WithEvents MyPanel5 As MyControls.MyPanel
    Friend WithEvents StateLabel10 As StateLabel
    Friend WithEvents StateLabel13 As StateLabel
    Friend WithEvents StateLabel14 As StateLabel
    Friend WithEvents StateLabel15 As StateLabel
    Friend WithEvents StateLabel16 As StateLabel
    Friend WithEvents StateLabel17 As StateLabel
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents StateLabel23 As StateLabel
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents StateLabel27 As StateLabel
    Friend WithEvents Label32 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents StateLabel28 As StateLabel
    Friend WithEvents Label38 As Label
    Friend WithEvents StateLabel29 As StateLabel
    Friend WithEvents StateLabel30 As StateLabel
    Friend WithEvents StateLabel31 As StateLabel
    Friend WithEvents StateLabel32 As StateLabel
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    ''' <summary>
    ''' This is the only combo box field in the class. Because the field is WithEvents, selection
    ''' handlers tied to it with Handles follow the field whenever it is reassigned.
    ''' </summary>
    Friend WithEvents cmbLitePlpId As MyComboBox
    Friend WithEvents StateLabel33 As StateLabel
    Friend WithEvents StateLabel34 As StateLabel
    Friend WithEvents StateLabel35 As StateLabel
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents StateLabel36 As StateLabel
    Friend WithEvents StateLabel37 As StateLabel
    Friend WithEvents StateLabel38 As StateLabel
    Friend WithEvents StateLabel39 As StateLabel
    Friend WithEvents StateLabel40 As StateLabel
    Friend WithEvents StateLabel41 As StateLabel
    Friend WithEvents StateLabel42 As StateLabel
    Friend WithEvents Label73 As Label
    Friend WithEvents StateLabel43 As StateLabel
    Friend WithEvents StateLabel44 As StateLabel
    Friend WithEvents Label74 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents StateLabel61 As StateLabel
    Friend WithEvents Label76 As Label
    Friend WithEvents StateLabel62 As StateLabel
    ''' <summary>
    ''' lblRamDisk, lblDSP, lblFPGA, lblCPLD and lblBoardTemp are plain Label fields, so any text
    ''' they show has to be set explicitly in code.
    ''' </summary>
    Friend WithEvents lblRamDisk As Label
    Friend WithEvents lblDSP As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblFPGA As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblCPLD As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblBoardTemp As Label
    ''' <summary>
    ''' Panel1 is System.Windows.Forms.Panel, not MyControls.MyPanel, so members defined only on
    ''' MyPanel are not available through this field.
    ''' </summary>
    Friend WithEvents Panel1 As Panel

#Region "Port Connection"

    ''' <summary>
    ''' Starts as Point.Empty, which is (0, 0), until a value is stored.
    ''' </summary>
    Private oldEndPoint As Point
    ''' <summary>
    ''' Starts as Color.Empty until a value is stored. Color.Empty compares unequal to every named
    ''' colour, including Color.Transparent.
    ''' </summary>
    Private tempColor As Color
    ''' <summary>
    ''' Dim at class level makes this field Private, the same as the fields declared above it.
    ''' </summary>
    Dim internal As Boolean

#End Region
End Class
