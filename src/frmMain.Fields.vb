' Holds the main form's class-level state: a pen for drawing on site maps, a fixed list of subnet
' mask choices, the site collection, connection records, and the settings and dialogs for e-mail
' and acoustic alerts. The constructor builds the designer controls, and Dispose releases the
' designer's component container before the base form cleans up.
#Region "Imports"

Imports System
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

Imports Renci.SshNet

Imports EKSecurity.clsSecurity
Imports MiveTro.Constants
Imports MiveTro.Structures
Imports MiveTro.Functions.MathFunctions
Imports MiveTro.Functions.TextFunctions
Imports MiveTro.Functions.PictureFunctions
Imports MiveTro.Functions.DesignFunctions

Imports DTVStream
Imports LogViewer
Imports TreeListView
Imports StreamView
Imports ShapeControl
Imports MyToolStrip
Imports MyProgressBar
Imports MyPanel
Imports ComboBoxResizable
Imports PieChartControls
Imports MyButton
Imports NetworkInformation
Imports ImageButton
Imports SnmpManager
Imports MyTabControl
Imports TerminalControl
Imports ZPanel
Imports TransparentPanel

#End Region 'Imports

Partial Public Class frmMain
    Inherits Form

#Region "Class Level Data"

    ''' <summary>
    ''' Define a pen for drawing on site maps.
    ''' </summary>
    Public Gpen As New Pen(Color.Black)

    Private SubnetMask() As String = {"255.255.255.0    (254 addresses on 1 subnet)",
        "255.255.255.128  (126 addresses on 2 subnets)",
        "255.255.255.192  (62 addresses on 4 subnets)",
        "255.255.255.224  (30 addresses on 8 subnets)",
        "255.255.255.240  (14 addresses on 16 subnets)",
        "255.255.255.248  (6 addresses on 32 subnets)",
        "255.255.255.252  (2 addresses on 64 subnets)"}

    Public WithEvents Sites As New SiteCollection

    Private MD5 As New MD5CryptoServiceProvider

    ''' <summary>
    ''' Starts as a zero-length array rather than Nothing, so its Length can be read and it can be
    ''' looped over with no null check.
    ''' </summary>
    Public ConnectionInfo() As ConnectionInfoStructure = Array.CreateInstance(GetType(ConnectionInfoStructure), 0)

    Private ManagerForms As New List(Of frmManager)
    Private WithEvents BS As New BuildString
    Private _ReadOnly As Boolean = False

    Friend WithEvents CompiledPackageDownloader As New CompiledPackageDownloader.CompiledPackageDownloader

    Dim UpdateTimeTriggered As Boolean = False

    Private WithEvents dlgEmailAlert As New dlgEmailAlert
    Private EmailAlertGeneralEnable As Boolean = False
    Private EmailAlert_ServerHost As String = ""
    Private EmailAlert_UseSSL As Boolean = False
    Private EmailAlert_Username As String = ""
    Private EmailAlert_Password As String = ""
    Private EmailAlert_SenderAddress As String = ""
    Private EmailAlert_Recipients As New List(Of String)
    Private EmailAlertQueueLock As New Object

    Private WithEvents dlgAcousticAlert As New dlgAcousticAlert
    Private AcousticAlertEnable As Boolean = False
    Private AcousticAlertActive As Boolean = False

#End Region 'Class Level Data

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so no control may be touched before this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A false disposing means the call came from the finalizer, where managed objects must
            ' not be touched; components stays Nothing when the designer added nothing to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally makes the base form release its handle even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
