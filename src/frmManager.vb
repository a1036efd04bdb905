' Declares the fields, events and disposal logic of a Windows Forms form whose class is split
' across partial class files. The fields hold a reference to a parent main form and mainframe, one
' instance per tool panel, and flags for connection, refresh, resize and restore state. They also
' hold the threads and shared values behind restore, reboot and buffered terminal output. Dispose
' releases the designer component container before handing off to the base form.
Imports CircleControl
Imports DTVStream
Imports EMP
Imports EpgTimer
Imports EuroLog
Imports SyremexProtocol
Imports EuroUpdate
Imports FirmwareRevision
Imports GitHubUpdate
Imports GlobalSGBManager
Imports Knob
Imports LinearGaugeControl
Imports MyControls
Imports MyMath
Imports MyToolStrip
Imports MyVirus
Imports SGBManager
Imports ShapeControl
Imports Update_Downloader
Imports ZPanel
Imports ZedGraph

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmManager
    Inherits System.Windows.Forms.Form

    'Parent MainForm
    Dim MainForm As frmMain
    Private _ParentMainframe As GraphicMainframe
    Private created As Boolean
    Private _SlotClearingToolPanel As SlotClearingToolPanel
    Private _NotesPanel As NotesPanel
    Private _ShellTerminalPanel As ShellTerminalPanel
    Private _ConditionBuilderPanel As ConditionBuilderPanel
    Private _MIBCompilerPanel As MibCompilerPanel
    Private _NewMibCompilerPanel As NewMibCompilerPanel
    Private _SnmpPanel As SnmpPanel
    Private _SMSConfigPanel As SmsConfigPanel
    Private _PPPConfigPanel As PPPConfigPanel
    Private _NTPServerPanel As NTPServerPanel
    Private _UsersManagementPanel As UsersManagementPanel

    Private restoredFileCount As Integer 'Conta quanti file sono restored tramite scp nel restore del firmware
    Private bWaitBooting As Boolean
    Private bResizing As Boolean

    Private _NoMinimazedWindowState As System.Windows.Forms.FormWindowState

    Private OldPanelChecked As System.Windows.Forms.ToolStripButton
    Private RemoteMenuTimerEnabled As Boolean

    ''' <summary>
    ''' This thread handle and the four fields after it form the state shared with a restore run:
    ''' the file path to restore from, its result, and whether to show a final message and reboot
    ''' afterwards.
    ''' </summary>
    Private DoRestoreThread As System.Threading.Thread
    Private restoreFilePath As String
    Private restoreResult As Boolean
    Private restoreShowFinalMessage As Boolean
    Private restoreDoReboot As Boolean

    Private DoRebootThread As System.Threading.Thread

    Private _Connecting As Boolean
    Private _Refreshing As Boolean

    'Serve per capire se è stato chiamata restore per rimpiazzare il filesystem dopo l'aggiornamento del kernel 
    Private IsRestoreForFilesytemUpdate As Boolean

    Private _KeyLicenseManagerOpened As Boolean

    ''' <summary>
    ''' Friend rather than Private, so other types in the same assembly can read and set these
    ''' credentials.
    ''' </summary>
    Friend Username As String
    Friend Password As String

    ''' <summary>
    ''' Friend, like the flag below, so code elsewhere in the assembly can read and set it.
    ''' </summary>
    Friend _ChangingIpAddress As Boolean
    Private RefreshEven As Boolean
    Private KernelUpdated As Boolean

    Friend _AntiTheftManagerOpened As Boolean

    Private TerminalWriterThread As System.Threading.Thread
    Private TerminalBuffer As String
    Private TerminalWriteSuspend As Boolean

    Private Const SEARCH_NEW_BOARD_CYCLE_N As Integer = 3

    Public Event BeforeUpdate As BeforeUpdateEventHandler
    Public Event DoUpdate As DoUpdateEventHandler

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend FaTabStripItem1 As MyControls.MyTabControl.MyTabPage
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents bgwConnect As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblFormSize As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Binds to the ANSI entry point of user32 SendMessage; IntPtr for the handle and parameters
    ''' keeps them pointer-sized in both 32-bit and 64-bit processes.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True), not
            ' during finalization, and only if the container exists.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
