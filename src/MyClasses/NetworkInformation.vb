' Reports whether this computer is in a domain by reading the IP stack's global properties.
' LocalComputer builds a new instance on every call and is the only place where the two fields are
' set, so an instance never changes once it has been returned.
Imports System.Net.NetworkInformation

Namespace Global.MyClasses

    ''' <summary>Whether this computer belongs to a domain, and which.</summary>
    Public Class NetworkInformation

        Public Enum JoinStatus
            Unknown
            Unjoined
            Workgroup
            Domain
        End Enum

        Private _Status As JoinStatus
        Private _DomainName As String

        Public ReadOnly Property Status As JoinStatus
            Get
                Return _Status
            End Get
        End Property

        Public ReadOnly Property DomainName As String
            Get
                Return _DomainName
            End Get
        End Property

        ''' <summary>This computer: joined to a domain when the system names one.</summary>
        Public Shared ReadOnly Property LocalComputer As NetworkInformation
            Get
                Dim info As New NetworkInformation
                Try
                    info._DomainName = IPGlobalProperties.GetIPGlobalProperties().DomainName
                    ' An empty name and the text "(none)" both count as no domain; in either case
                    ' DomainName becomes empty and the status is Workgroup.
                    If String.IsNullOrEmpty(info._DomainName) OrElse info._DomainName = "(none)" Then
                        info._DomainName = ""
                        info._Status = JoinStatus.Workgroup
                    Else
                        info._Status = JoinStatus.Domain
                    End If
                Catch ex As Exception
                    ' If the properties cannot be read, the error is not passed on; the status is
                    ' left as Unknown with an empty name.
                    info._DomainName = ""
                    info._Status = JoinStatus.Unknown
                End Try
                Return info
            End Get
        End Property

    End Class

End Namespace
