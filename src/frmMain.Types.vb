' Holds helper types and routines for the main form. These are a pairing of equipment with an
' alert message, a collection of manager forms that announces additions, and delegates for calling
' back onto the UI thread. It also holds recursive font propagation through the control tree and a
' backup filter type private to the form. Inside frmMain the name BackupFilter resolves to this
' nested class, whose Path comes from FullName.
Imports EGIS.ShapeFileLib
Imports System.ComponentModel
Imports PMPOnlineTool
Imports SnmpSharpNet
Imports System.Net.Mail
Imports System.IO
Imports System.Net.NetworkInformation
Imports EGIS.Controls


Partial Public Class frmMain
    Inherits Form

    Private Class EmailAlertObj
        Public Mfr As GraphicEquipment
        Public Message As String

        Friend Sub New(ByVal mfr As GraphicEquipment, ByVal message As String)
            Me.Mfr = mfr
            Me.Message = message
        End Sub

    End Class

#Region "Manager Collection"

    Public Class ManagerCollection
        Inherits CollectionBase

        ''' <summary>
        ''' ManagerAdded is raised after the form is already in the list; Remove raises no event.
        ''' </summary>
        Public Event ManagerAdded(ByVal newItem As frmManager)

        Readonly Property Count() As Integer
            Get
                Return Me.InnerList.Count
            End Get
        End Property

        Public Sub Add(ByVal item As frmManager)
            Me.InnerList.Add(item)
            RaiseEvent ManagerAdded(item)
        End Sub

        Public Sub Remove(ByVal item As frmManager)
            Me.InnerList.Remove(item)
        End Sub

    End Class
#End Region

#Region "Subs Delegates"

    Private Delegate Sub ActivateFormCallback(ByVal form As Form)

    Private Delegate Sub mfr_SetLedColorCallback(ByVal mfr As GraphicMainframe, ByVal LedColor As Common.LedColor)
    Public Delegate Sub mfr_SetOnlineCallback(ByVal mfr As GraphicMainframe, ByVal IsOnline As Boolean)
#End Region

#Region "Sub Definitions"
#Region "Form Properties"
    Private Sub ActivateForm(ByVal form As Form)
        ' When called from another thread, the method calls itself again on the form's UI thread
        ' through Invoke, which blocks until form.Activate has run there.
        If Me.InvokeRequired Then
            Dim d As New ActivateFormCallback(AddressOf ActivateForm)
            Me.Invoke(d, New Object() {form})
        Else
            form.Activate()
        End If
    End Sub
#End Region

#End Region
#Region "Font"
    Private Sub frmMain_FontChanged(sender As Object, e As EventArgs) Handles Me.FontChanged
        SetFontStyles()
    End Sub

    Protected Sub SetFontStyles()
        SetFontStyles(Me, Me, Me.Font)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, handling a control's children before checking the
    ''' control's own font. Every control whose font differs from topControl's font gets
    ''' referenceFont's family and size but keeps its own style, so a bold label stays bold at the
    ''' new size.
    ''' </summary>
    Protected Shared Sub SetFontStyles(topControl As Control, parent As Control, referenceFont As Font)
        For Each ctrl As Control In parent.Controls
            If Not ctrl.Controls Is Nothing AndAlso ctrl.Controls.Count > 0 Then SetFontStyles(topControl, ctrl, referenceFont)
            If Not ctrl.Font.Equals(topControl.Font) Then
                ctrl.Font = New Font(referenceFont, ctrl.Font.Style)
            End If
        Next
    End Sub
#End Region

#Region "Backup"
    Private Class BackupFilter
        Public FullName As String
        Public EntryType As MyClasses.CommunicationProtocols.FtpClient.FtpFileSystemObjectType
        Public Type As FilterType

        ReadOnly Property Path As String
            Get
                ' "a/b/c" yields "a/b"; a FullName without a slash yields Nothing.
                Dim pos As Integer = FullName.LastIndexOf("/")
                If pos = -1 Then
                    Return Nothing
                Else
                    Return FullName.Substring(0, pos)
                End If
            End Get
        End Property

        Public Enum FilterType
            Exclude
            Backup
        End Enum

        Sub New(ByVal fullName As String, ByVal entryType As MyClasses.CommunicationProtocols.FtpClient.FtpFileSystemObjectType, ByVal type As FilterType)
            Me.FullName = fullName
            Me.EntryType = entryType
            Me.Type = type
        End Sub
    End Class
#End Region
End Class
