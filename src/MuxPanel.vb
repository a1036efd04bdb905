' Declares the designer-side part of the MuxPanel user control: its private state fields, the
' toolbar buttons, labels, chart, panels and timers it shows, and its Dispose override. The fields
' hold per-panel state such as remap tables, time offsets, progress and thread references, and
' flags for opening, applying, editing and dragging. Dispose releases the designer's component
' container and then always hands off to the base UserControl.
Imports MyClasses
Imports MyClasses.CLanguageManager
Imports MyClasses.DvbSi
Imports MyClasses.Hardware
Imports MyClasses.MetaDataReferences
Imports MyClasses.MetaDataReferences.CTimeSpecificationTime
Imports MyClasses.MetaDataReferences.CExtendedEventDescriptor
Imports MyClasses.DTVStream
Imports MyControls
Imports MyControls.StreamView
Imports MyClasses.DTVStream.Collections
Imports MyClasses.PackagerFiles
Imports MyControls.StreamView.OutputStreamView.OutputStreamUserControl
Imports MyClasses.IniFile
Imports MyClasses.DVBTables
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MuxPanel
    Inherits System.Windows.Forms.UserControl

#Disable Warning IDE1006 ' Naming Conventions
#Disable Warning IDE1006 ' Naming Conventions

    Private Const AitPassword As String = "aaitf"


#Enable Warning IDE1006 ' Naming Conventions
#Enable Warning IDE1006 ' Naming Conventions

    Private _ParentSlotPanel As SlotPanel
    Private InputCount As Integer
    Private _ParentBoardType As BoardType
    Private _FirstLoopCompleted As Boolean
    Private MuxManagerVersion As MyClasses.FirmwareRevision
    ''' <summary>
    ''' Remap, PNRemap and LCNRemap are array fields named like their element types; they stay
    ''' Nothing until assigned, so nothing can index them before an assignment.
    ''' </summary>
    Private Remap() As Remap
    Private PNRemap() As PNRemap
    Private LCNRemap() As LCNRemap
    Private OnlyPatOrigNetworkId As UShort
    Private DeliveryType As MuxDeliveryType
    Private CountryCode As UShort
    ''' <summary>
    ''' SummerOffset and WinterOffset start as TimeSpan.Zero until set.
    ''' </summary>
    Private SummerOffset As TimeSpan
    Private WinterOffset As TimeSpan
    Private OpeningProject As Boolean
    Private ShowingInput As Boolean
    Private RefreshOutputRates As Boolean
    Private EditingOutputItem As Boolean
    Private Colors() As Color
    Private PerformeApply As Boolean
    Private Applying As Boolean
    ''' <summary>
    ''' Stays Nothing until a thread is assigned, so any use must allow for that case.
    ''' </summary>
    Private RefreshSelectedInputThread As Thread
    Private dlgStatus As dlgStatus
    Private ShowEncPIDsChangedMessage As Boolean
    Private EncoderPidsChangedRefreshCounter As Integer
    Private DraggingItem As Boolean
    Private PIDMeterMD5SUM() As String
    Private pbValue As Integer

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, which means a call through
            ' Dispose() and not finalization; a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base control is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses; assigning a new
    ''' instance to one of these fields moves its handlers to the new object.
    ''' </summary>
    Friend WithEvents tsbOutTables As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSetRateMargin As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents PieChart1 As Nexus.Windows.Forms.PieChart
    Friend WithEvents pnlOutputRate As System.Windows.Forms.Panel
    Friend WithEvents txtOutputRate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OutRatesCtrl1 As OutRatesCtrl.OutRatesCtrl
    Friend WithEvents MyPanel1 As MyControls.MyPanel
    Friend WithEvents tmrWaitRefresh As System.Windows.Forms.Timer
    Friend WithEvents tsbEditLanguage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrBasePanelDoDownload As System.Windows.Forms.Timer
    Friend WithEvents tslRefreshingInput As System.Windows.Forms.ToolStripLabel

    Friend WithEvents tsbEditSourceId As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEditMjrChannel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEditMnrChannel As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblMuxManagerVersion As System.Windows.Forms.Label
    Friend WithEvents tsbAddAIT As System.Windows.Forms.ToolStripButton
End Class
