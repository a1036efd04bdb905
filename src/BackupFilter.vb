''' <summary>
''' Describes what a backup covers: a BackupDirectory names a directory, whether its subdirectories
''' are included, and an optional array of BackupFilter entries. Each filter matches a name and an
''' FTP entry type, and marks that entry as excluded or backed up. Filters stays Nothing when no
''' filters are passed.
''' </summary>
Public Class BackupDirectory
    Public Name As String
    Public Recursive As Boolean
    Public Filters As BackupFilter()

    Sub New(ByVal name As String, ByVal recursive As Boolean, Optional filters() As BackupFilter = Nothing)
        Me.Name = name
        Me.Recursive = recursive
        Me.Filters = filters
    End Sub
End Class

Public Class BackupFilter
    Public Name As String
    Public EntryType As MyClasses.CommunicationProtocols.FtpClient.FtpFileSystemObjectType
    Public Type As FilterType

    ReadOnly Property Path As String
        Get
            ' Path is everything before the last slash, so "data/sub/a.txt" gives "data/sub"; a
            ' name with no slash gives Nothing.
            Dim pos As Integer = Name.LastIndexOf("/")
            If pos = -1 Then
                Return Nothing
            Else
                Return Name.Substring(0, pos)
            End If
        End Get
    End Property

    Public Enum FilterType
        Exclude
        Backup
    End Enum

    Sub New(ByVal name As String, ByVal entryType As MyClasses.CommunicationProtocols.FtpClient.FtpFileSystemObjectType, ByVal type As FilterType)
        Me.Name = name
        Me.EntryType = entryType
        Me.Type = type
    End Sub
End Class
