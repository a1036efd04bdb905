<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DTX2TPanel
    Inherits GraphicPanel

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents _ShapeControl42 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl41 As MiveTro.MyShapeControl
    Friend WithEvents MyPanel2 As MyControls.MyPanel
    Friend WithEvents _ShapeControl40 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl39 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl38 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl37 As MiveTro.MyShapeControl
    Friend WithEvents pnlGPS As MyControls.MyPanel
    Friend WithEvents StateLabel24 As MiveTro.StateLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents StateLabel25 As MiveTro.StateLabel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents StateLabel26 As MiveTro.StateLabel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents _ShapeControl36 As MiveTro.MyShapeControl
    Friend WithEvents MyPanel9 As MyControls.MyPanel
    Friend WithEvents _ShapeControl33 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl34 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl9 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl10 As MiveTro.MyShapeControl
    Friend WithEvents _ShapeControl6 As MiveTro.MyShapeControl
    Friend WithEvents pnlPort As MyControls.MyPanel
    Friend WithEvents pnlRfPart As MyControls.MyPanel
    Friend WithEvents _ShapeControl35 As MiveTro.MyShapeControl
    Friend WithEvents pnlPrecorrector As MyControls.MyPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents StateLabel21 As MiveTro.StateLabel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents StateLabel22 As MiveTro.StateLabel
    Friend WithEvents StateLabel18 As MiveTro.StateLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents StateLabel19 As MiveTro.StateLabel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents StateLabel20 As MiveTro.StateLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents pnlModulator As MyControls.MyPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StateLabel4 As MiveTro.StateLabel
    Friend WithEvents StateLabel5 As MiveTro.StateLabel
    Friend WithEvents StateLabel6 As MiveTro.StateLabel
    Friend WithEvents StateLabel7 As MiveTro.StateLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblConst As MiveTro.StateLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEmergency As MiveTro.StateLabel
    Friend WithEvents StateLabel1 As MiveTro.StateLabel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents StateLabel2 As MiveTro.StateLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlSFN As MyControls.MyPanel
    Friend WithEvents StateLabel12 As MiveTro.StateLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblDynDly As MiveTro.StateLabel
    Friend WithEvents Label13 As Label
    Friend WithEvents lblModulatorState As StateLabel
    Friend WithEvents _ShapeControl2 As MyShapeControl
    Friend WithEvents _ShapeControl11 As MyShapeControl
    Friend WithEvents lblSfpTx2State As StateLabel
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents pnlRouter As MyControls.MyPanel
    Friend WithEvents AswIn1Port As InputPort
    Friend WithEvents IntTx2Port As MiveTro.InputPort
    Friend WithEvents IntTx1Port As MiveTro.InputPort
    Friend WithEvents IntRx2Port As MiveTro.OutputPort
    Friend WithEvents IntRx1Port As MiveTro.OutputPort
    Friend WithEvents SfpTx2Port As MiveTro.InputPort
    Friend WithEvents SfpRx2Port As MiveTro.OutputPort
    Friend WithEvents SfpTx1Port As MiveTro.InputPort
    Friend WithEvents SfpRx1Port As MiveTro.OutputPort
    Friend WithEvents trPanel As System.Windows.Forms.Label
    Friend WithEvents AswIn2Port As MiveTro.InputPort
    Friend WithEvents lblInt2StateTx As MiveTro.StateLabel
    Friend WithEvents lblInt1StateTx As MiveTro.StateLabel
    Friend WithEvents lblSfpTx1State As MiveTro.StateLabel
    Friend WithEvents lblInt2StateRx As MiveTro.StateLabel
    Friend WithEvents lblInt1StateRx As MiveTro.StateLabel
    Friend WithEvents lblSfpRx2State As MiveTro.StateLabel
    Friend WithEvents lblSfpRx1State As MiveTro.StateLabel
    Friend WithEvents Sfp1InputPortInterface As InputPortInterface
    Friend WithEvents Sfp2InputPortInterface As InputPortInterface
    Friend WithEvents Int1InputPortInterface As InputPortInterface
    Friend WithEvents Int2InputPortInterface As InputPortInterface
    Friend WithEvents Sfp1OutputPortInterface As OutputPortInterface
    Friend WithEvents Sfp2OutputPortInterface As OutputPortInterface
    Friend WithEvents Int1OutputPortInterface As OutputPortInterface
    Friend WithEvents Int2OutputPortInterface As OutputPortInterface
    Friend WithEvents tmrPaintConnections As System.Windows.Forms.Timer
    Private oldEndPoint As System.Drawing.Point
    Private tempColor As System.Drawing.Color
    Private internal As Boolean
    Friend WithEvents MyPanel5 As MyControls.MyPanel
    Friend WithEvents pnlSL2 As MyControls.MyPanel
    Friend WithEvents pnlSL1 As MyControls.MyPanel
    Friend WithEvents StateLabel13 As StateLabel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents StateLabel14 As StateLabel
    Friend WithEvents Label25 As Label
    Friend WithEvents StateLabel15 As StateLabel
    Friend WithEvents StateLabel16 As StateLabel
    Friend WithEvents Label26 As Label
    Friend WithEvents StateLabel17 As StateLabel
    Friend WithEvents Label29 As Label
    Friend WithEvents _ShapeControl24 As MyShapeControl
    Friend WithEvents _ShapeControl25 As MyShapeControl
    Friend WithEvents _ShapeControl4 As MyShapeControl
    Friend WithEvents _ShapeControl7 As MyShapeControl
    Friend WithEvents _ShapeControl3 As MyShapeControl
    Friend WithEvents _ShapeControl1 As MyShapeControl
    Friend WithEvents _ShapeControl8 As MyShapeControl
    Friend WithEvents _ShapeControl5 As MyShapeControl
    Friend WithEvents _ShapeControl17 As MyShapeControl
    Friend WithEvents _ShapeControl16 As MyShapeControl
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents _ShapeControl14 As MyShapeControl
    Friend WithEvents _ShapeControl15 As MyShapeControl
    Friend WithEvents _ShapeControl13 As MyShapeControl
    Friend WithEvents _ShapeControl12 As MyShapeControl
    Friend WithEvents sbtModulator As SetButton
    Friend WithEvents sbtSFN As SetButton
    Friend WithEvents sbtGPS As SetButton
    Friend WithEvents sbtRfPart As SetButton
    Friend WithEvents sbtPrecorrector As SetButton
    Friend WithEvents sbtPacketFilter As SetButton
    Friend WithEvents pnlSfnMode As MyControls.MyPanel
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

End Class
