Option Strict On
Option Explicit On
Option Infer Off

Imports System.Threading
Imports System.Math
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Deployment.Application
Imports SnmpManager.SnmpObject
Imports System.ComponentModel
Imports CompiledPackageDownloader

Partial Public Class frmMain
    Inherits Form

#Region "Declarations"

    'ALARM MENU

    'ReadOnly property that gets all the Mainframes in the Project, returning an array of Mainframe
    Public ReadOnly Property SAMainframes() As GraphicMainframe()
        Get
            ' Starts as a zero-length array so a panel without mainframes returns an empty array,
            ' not Nothing.
            Dim Result As GraphicMainframe() = CType(Array.CreateInstance(GetType(GraphicMainframe), 0), GraphicMainframe())
            ' Only direct children of pnlProject are scanned, and results keep their Controls
            ' order.
            For Each Ctrl As Control In pnlProject.Controls
                If TypeOf Ctrl Is GraphicMainframe Then
                    Array.Resize(Result, Result.Length + 1)
                    Result(Result.Length - 1) = CType(Ctrl, GraphicMainframe)
                End If
            Next
            Return Result
        End Get
    End Property

#End Region


#Region "Dialog Boxes Properties Wrappers"
#End Region

    Public ReadOnly Property SiteWidth() As Integer
        Get
            Using g As Graphics = Me.CreateGraphics
                ' Width is the larger of dotted address text plus 87 px and 23 characters plus 30
                ' px. If they measure 100 and 150 px, w2 = 187 and w1 = 180, so 187 is used.
                Dim w2 As Integer = CInt(87 + g.MeasureString("000.000.000.000", Me.Font).Width)
                Dim w1 As Integer = CInt(30 + g.MeasureString(StrDup(23, "0"), Me.Font).Width)
                Return Max(w2, w1)
            End Using
        End Get
    End Property

    'ENABLE SHORTCUT KEY
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' &H400 is WM_USER; only its LParam goes to BS, and this message is never passed to the
        ' base WndProc.
        If m.Msg = &H400 Then
            BS.AddChar(m.LParam)
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    Private Sub BS_StringOK(ByVal Result As String) Handles BS.StringOK
        Dim GraphicFrame As GraphicMainframe = ManagerFrame(Result.Split(" "c))
        Dim manager As New frmManager(Me, GraphicFrame, False)

        ' The description download must succeed before the manager is shown.
        Try
            manager.ParentMainframe.AssociatedFrame.MainBoard.DownloadTextFile()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            ' The manager is never shown: it is disposed, and this main window stays as it is.
            manager.Dispose()
            Exit Sub
        End Try
        GraphicFrame.StartRefresh()

        ' The handler is attached before Show so the close of the manager is always seen.
        AddHandler manager.FormClosed, AddressOf manager_Closed
        ' A manager that does not open (Login cancelled, no answer) goes as a closed one.
        If manager.Show() Then ManagerForms.Add(manager) Else manager_Closed(manager, EventArgs.Empty)
    End Sub

    ''' <summary>The frame of a manager opened alone: "ip [ftp snmp telnet]", as on the command line. The
    ''' caller starts its polling: a first poll that fails (other ports, FTP busy) closes its manager.</summary>
    Private Function ManagerFrame(ByVal args() As String) As GraphicMainframe
        Dim frame As New GraphicMainframe(New Site(SiteWidth), New NetAddress(args(0)), True)
        frame.GraphProperties.Label = ""
        If args.Length = 4 Then
            frame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = CUShort(args(1))
            frame.AssociatedFrame.Mfr2Compatibility.SNMP.Port = CUShort(args(2))
            frame.AssociatedFrame.Mfr2Compatibility.Telnet.Port = CUShort(args(3))
        End If
        Return frame
    End Function


End Class
