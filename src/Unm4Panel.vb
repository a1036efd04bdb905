' A panel derived from GraphicPanel whose designer-side half declares the child controls. These
' are IP port and ASI port displays, shape controls, constant controls, set buttons, tooltips, a
' statistics context menu, labels and a reset button. It also holds a board reference. Dispose
' releases the components container before handing off to the base class.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Unm4Panel
 Inherits GraphicPanel

#Region " Windows Form Designer generated code "

 <System.Diagnostics.DebuggerNonUserCode()> _
 Protected Overrides Sub Dispose(ByVal disposing As Boolean)
  ' The Finally clause makes the base Dispose run even if disposing the container throws.
  Try
   ' The container is released only on an explicit Dispose call (disposing True), not from
   ' finalization, per the standard .NET dispose pattern.
   If disposing Then
    If Not (components Is Nothing) Then
     components.Dispose()
    End If
   End If
  Finally
   MyBase.Dispose(disposing)
  End Try
 End Sub

 'Required by the Windows Form Designer
 Private components As System.ComponentModel.IContainer

 ''' <summary>
 ''' WithEvents lets Handles clauses bind to these controls' events, and assigning a new instance to
 ''' a field moves those handlers with it.
 ''' </summary>
 Friend WithEvents Unm4PanelPort7 As Unm4PanelIpPort
 Friend WithEvents Unm4PanelPort6 As Unm4PanelIpPort
 Friend WithEvents Unm4PanelPort2 As Unm4PanelIpPort
 Friend WithEvents Unm4PanelPort1 As Unm4PanelIpPort
 Friend WithEvents MyShapeControl9 As MyShapeControl
 Friend WithEvents _ShapeControl72 As MyShapeControl
 Friend WithEvents MyShapeControl10 As MyShapeControl
 Friend WithEvents MyShapeControl8 As MyShapeControl
 Friend WithEvents MyShapeControl12 As MyShapeControl
 Friend WithEvents MyShapeControl11 As MyShapeControl
 Friend WithEvents Unm4ConstControlD As Unm4ConstControl
 Friend WithEvents Unm4ConstControlM As Unm4ConstControl
 Friend WithEvents Unm4ConstControlMod As Unm4ConstControl
 Friend WithEvents sbtSTM1 As SetButton
 Friend WithEvents sbtIpStatistics As SetButton
 Friend WithEvents ToolTip1 As ToolTip
 Friend WithEvents cmsIpStatistics As ContextMenuStrip
 Friend WithEvents Label13 As Label
 Friend WithEvents Label14 As Label
 Friend WithEvents sbtSTM1Statistics As SetButton
 Friend WithEvents ToolTip2 As ToolTip
 Friend WithEvents btnResetStatistics As Button
 Friend WithEvents Unm4PanelPort9 As Unm4PanelIpPort
 ''' <summary>
 ''' Each ASI port number (3, 4, 5, 11) has separate receive and transmit controls.
 ''' </summary>
 Friend WithEvents AsiPort4Rx As Unm4PanelAsiPort
 Friend WithEvents AsiPort3Tx As Unm4PanelAsiPort
 Friend WithEvents AsiPort3Rx As Unm4PanelAsiPort
 Friend WithEvents MyPanel3 As MyControls.MyPanel
 Friend WithEvents sbtAsiIp As SetButton
 Friend WithEvents AsiPort4Tx As Unm4PanelAsiPort
 Friend WithEvents AsiPort5Rx As Unm4PanelAsiPort
 Friend WithEvents AsiPort11Tx As Unm4PanelAsiPort
 Friend WithEvents AsiPort11Rx As Unm4PanelAsiPort
 Friend WithEvents AsiPort5Tx As Unm4PanelAsiPort
 Friend WithEvents shpAsiIp1 As MyShapeControl
 Friend WithEvents StateLabel4 As StateLabel
 Friend WithEvents MyShapeControl13 As MyShapeControl

#End Region

 ''' <summary>
 ''' This field sits outside the designer region, and Dispose above does not release it.
 ''' </summary>
 Private board As MyClasses.Mainframe.Board
End Class
