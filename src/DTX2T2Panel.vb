' A designer-managed partial class derived from GraphicPanel that declares the panel's child
' controls: state labels paired with caption labels, set buttons, an SFN mode panel, and labels
' for board versions and temperature. It also declares two private drawing fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DTX2T2Panel
    Inherits GraphicPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that methods of this class can handle these controls' events through
    ''' Handles clauses, and Friend so that other code in the same assembly can reach each control.
    ''' </summary>
    Friend WithEvents StateLabel59 As StateLabel
    Friend WithEvents StateLabel60 As StateLabel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents StateLabel12 As StateLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents slblMisoGroup As StateLabel
    Friend WithEvents lblMisoGroup As System.Windows.Forms.Label
    Friend WithEvents slblT2MIMode As StateLabel
    Friend WithEvents lblT2MIMode As System.Windows.Forms.Label
    Friend WithEvents StateLabel18 As StateLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents sbtModIn As SetButton
    Friend WithEvents sbtRfPart As SetButton
    Friend WithEvents sbtPrecorrector As SetButton
    Friend WithEvents sbtGPS As SetButton
    Friend WithEvents sbtSFN As SetButton
    Friend WithEvents sbtL1Post As SetButton
    Friend WithEvents sbtL1Pre As SetButton
    Friend WithEvents sbtModulator As SetButton
    ''' <summary>
    ''' Typed from the MyControls namespace rather than Windows Forms, unlike the plain Panel1
    ''' declared below.
    ''' </summary>
    Friend WithEvents pnlSfnMode As MyControls.MyPanel
    Friend WithEvents lblRamDisk As System.Windows.Forms.Label
    Friend WithEvents lblDSP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFPGA As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCPLD As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblBoardTemp As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel


    ''' <summary>
    ''' A Point structure, so it holds (0, 0) until assigned.
    ''' </summary>
    Private oldEndPoint As System.Drawing.Point

    ''' <summary>
    ''' A Color structure, so it holds Color.Empty until assigned.
    ''' </summary>
    Private tempColor As System.Drawing.Color

End Class
