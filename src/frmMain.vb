Imports MiveTro.CommonCode
Imports System.IO
Imports MiveTro.GraphicsObj
Imports Microsoft.Win32
Imports EMP
Imports SiteFolder
Imports MiveTro.ConvertFromOldMst.ConnectionInfoOld
Imports System.Runtime.InteropServices
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Returns IntPtr.Zero when no top-level window matches. SetLastError is set, so
    ''' Marshal.GetLastWin32Error is meaningful right after a failed call. Passing Nothing for
    ''' either argument acts as a wildcard.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function FindWindow(lpClassName As String, lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' uiFlags chooses the count returned: 0 for GDI objects, 1 for USER objects. hProcess must be
    ''' a process handle with query rights. The result is 0 when the call fails.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function GetGuiResources(ByVal hProcess As IntPtr, ByVal uiFlags As Integer) As Integer
    End Function

    ''' <summary>
    ''' GraphicsPath and Pen own GDI+ handles. Replacing an array element or the pen without calling
    ''' Dispose on the old object holds its handle until finalization.
    ''' </summary>
    Public Gpath() As System.Drawing.Drawing2D.GraphicsPath 'Graphic path for links

    Private MouseOverMfr As GraphicEquipment
    ''' <summary>
    ''' A Byte holds 0 to 255. Storing a connection index above 255 throws OverflowException while
    ''' integer overflow checks are on, and wraps silently when they are off.
    ''' </summary>
    Private MouseOverConnectionIndex As Byte


    Private bLoaded As Boolean

    Private bCloseButtonDisable As Boolean

    Private bSiteMoving As Boolean

    Private SiteEditingName As Site

    Private LeftPoint As Point
    Private RightPoint As Point
    Private MouseLocation As Point
    Private DuplexConnection As Boolean
    Private bStartSel As Boolean 'Start the selection of items to move
    Private SelStartPoint As Point 'Start point of the selection to move items
    Private restoredFileCount As Integer
    Private MouseLocBackup As Point

    Private PrevWindowState As FormWindowState

    'the basic form that display a manager is not free until it's closed.  Because some timers might reference the form, this could cause errors if
    'the form is closed by the timer gets called before the garbage collection disposes of it.  To avoid this, the form is placed on a list of managers that if
    'the form is to be closed, it's removed from the timers handles first.

    'duplicated variables state
    Private UpdateHour As Integer
    Private UpdateMinute As Integer

    'email alerts
    ''' <summary>
    ''' UInt16 spans 0 to 65535, the full TCP port range, so no out-of-range port can be stored.
    ''' Zero can still be stored and is not a usable server port.
    ''' </summary>
    Private EmailAlert_ServerPort As UInt16

    ''' <summary>
    ''' Queue(Of T) is not safe for concurrent use. Once the form and EmailAlertThread both touch
    ''' this queue, every Enqueue, Dequeue and Count has to run inside SyncLock on
    ''' EmailAlertQueueLock, one shared lock object.
    ''' </summary>
    Private EmailAlertQueue As Queue(Of EmailAlertObj)
    Private EmailAlertThread As Thread
    Private EmailAlertWorkerExit As Boolean

    'acoustic alerts
    Private AcousticAlert_UsePcBuzzer As Boolean

    ''' <summary>
    ''' The kernel32 Beep call blocks its caller until the tone ends. On the UI thread a 500 ms beep
    ''' would freeze the form for 500 ms. dwFreq is in hertz and is accepted only from 37 to 32767.
    ''' </summary>
    Private Declare Function Beep Lib "kernel32" Alias "Beep" (ByVal dwFreq As Integer, ByVal dwDuration As Integer) As Integer
    ''' <summary>
    ''' Thread.Abort is the only way to cut a Beep call short, because the call cannot be
    ''' interrupted. Letting the thread's loop check a flag such as AcousticAlertActive lets it stop
    ''' after the current tone.
    ''' </summary>
    Private DoBuzzerBeepThread As Thread

    'firmware update
    Private UpdateFormText As String
    Private UpdatingFrame As GraphicMainframe
    Private KernelUpdated As Boolean

    Private SummaryRect As Rectangle
    Private EquipmentCount As Integer
    Private AlarmedCount As Integer
    Private OkCount As Integer

End Class
