' Holds the designer side of a user control: the Dispose override, the child controls declared
' WithEvents, two unsigned address constants, a program count and the panel's state fields. The
' controls include radio buttons, check boxes, numeric inputs, a tab control, a tool strip with
' buttons, and open and save file dialogs.
Imports System.ComponentModel
Imports System.IO
Imports MyClasses.MySerialPort
Imports MyClasses

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SiTablePanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True), and only if
            ' it exists, since it may stay Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs last, so the container's components are released before the
            ' control itself.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves the handlers to it.
    ''' </summary>
    Friend WithEvents nudSymbolRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdbTerrestrial As System.Windows.Forms.RadioButton
    Friend WithEvents lblDelivery As System.Windows.Forms.Label
    Friend WithEvents rdbSatellite As System.Windows.Forms.RadioButton
    Friend WithEvents chkSDT As System.Windows.Forms.CheckBox
    Friend WithEvents chkPAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkNIT As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAddProgram As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRemoveProgram As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxNetId As System.Windows.Forms.GroupBox
    Friend WithEvents txtNetIdRange As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents nudNetworkIdT As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNetIdRange As System.Windows.Forms.Label
    Friend WithEvents gbxOrigNetId As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtOriginalNetworkIdT As System.Windows.Forms.TextBox
    Friend WithEvents nudOriginalNetworkIdS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOrigNetIdS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUpload As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

#Region "Constants"

    ''' <summary>
    ''' The UI suffix keeps the literal unsigned, because &amp;H82000000 exceeds Int32.MaxValue and
    ''' would otherwise be read as a negative Integer.
    ''' </summary>
    Private Const ADDRESS_OLD As UInt32 = &H82000000UI
    Private Const ADDRESS_NEW As UInt32 = &H83000000UI
    Private Const PROGRAMS_COUNT As Integer = 100

#End Region
#Region "Fields"

    Private _ParentSlotPanel As SlotPanel
    Private _Type As SlotPanel.BoardType
    Private DeliveryType As DeliveryTypes
    Private OnlyPatOrigNetworkId As UInt16
    Private CountryCode As UInt16
    Private MuxManagerVersion As FirmwareRevision

    ''' <summary>
    ''' This flag starts False by default and stays False until code sets it.
    ''' </summary>
    Private _TablesLoaded As Boolean

#End Region


End Class
