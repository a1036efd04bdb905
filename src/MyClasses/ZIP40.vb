Imports System.IO
Imports System.IO.Compression

Namespace Global.MyClasses

    ''' <summary>
    ''' A zip file: frame backups, update packages and maps. Folders are added under their own
    ''' name, files at the top; Extract rebuilds the tree in a folder.
    ''' </summary>
    Public Class ZIP40

        Public Enum Compression
            Store
            Deflate
        End Enum

        Private _Archive As ZipArchive
        Private _ProgressPercentage As Integer
        Private _AsyncErrorMessage As String = ""

        Private Sub New(ByVal stream As Stream, ByVal mode As ZipArchiveMode)
            _Archive = New ZipArchive(stream, mode, False, Text.Encoding.UTF8)
        End Sub

        ''' <summary>A new, empty zip file (an existing one is replaced).</summary>
        Public Shared Function Create(ByVal path As String) As ZIP40
            Return New ZIP40(New FileStream(path, FileMode.Create, FileAccess.ReadWrite), ZipArchiveMode.Create)
        End Function

        ''' <summary>An existing zip file, to read (FileAccess.Read) or to change.</summary>
        Public Shared Function Open(ByVal path As String, ByVal access As FileAccess) As ZIP40
            If access = FileAccess.Read Then Return New ZIP40(File.OpenRead(path), ZipArchiveMode.Read)
            Return New ZIP40(New FileStream(path, FileMode.Open, FileAccess.ReadWrite), ZipArchiveMode.Update)
        End Function

        ''' <summary>Adds the folder, its files and subfolders, under the folder's name.</summary>
        Public Sub AddFolder(ByVal folder As String, ByVal method As Compression)
            Dim dir As New DirectoryInfo(folder)
            Dim root As String = dir.Parent.FullName
            Dim level As CompressionLevel = If(method = Compression.Store, CompressionLevel.NoCompression, CompressionLevel.Optimal)
            _Archive.CreateEntry(dir.Name & "/")
            For Each d As DirectoryInfo In dir.GetDirectories("*", SearchOption.AllDirectories)
                _Archive.CreateEntry(EntryName(root, d.FullName) & "/")
            Next
            For Each f As FileInfo In dir.GetFiles("*", SearchOption.AllDirectories)
                _Archive.CreateEntryFromFile(f.FullName, EntryName(root, f.FullName), level)
            Next
        End Sub

        ''' <summary>Adds one file at the top of the zip.</summary>
        Public Sub AddFile(ByVal path As String)
            _Archive.CreateEntryFromFile(path, IO.Path.GetFileName(path), CompressionLevel.Optimal)
        End Sub

        Private Shared Function EntryName(ByVal root As String, ByVal path As String) As String
            Return path.Substring(root.Length).TrimStart(IO.Path.DirectorySeparatorChar, "/"c, "\"c).Replace("\"c, "/"c)
        End Function

        ''' <summary>Writes every entry under folder, replacing files that exist.</summary>
        Public Sub Extract(ByVal folder As String)
            Dim entries = _Archive.Entries.ToList
            For i As Integer = 0 To entries.Count - 1
                Dim entry As ZipArchiveEntry = entries(i)
                Dim target As String = IO.Path.Combine(folder, entry.FullName.Replace("\"c, "/"c).Replace("/"c, IO.Path.DirectorySeparatorChar))
                If entry.FullName.EndsWith("/") OrElse entry.FullName.EndsWith("\") Then
                    Directory.CreateDirectory(target)
                Else
                    Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
                    entry.ExtractToFile(target, True)
                End If
                _ProgressPercentage = CInt(99 * (i + 1) / entries.Count)
            Next
            _ProgressPercentage = 100
        End Sub

        ''' <summary>Extracts in the background; ProgressPercentage reaches 100, or AsyncErrorMessage is set.</summary>
        Public Sub ExtractAsync(ByVal folder As String)
            _ProgressPercentage = 0
            _AsyncErrorMessage = ""
            Task.Run(Sub()
                         Try
                             Extract(folder)
                         Catch ex As Exception
                             _AsyncErrorMessage = ex.Message
                         End Try
                     End Sub)
        End Sub

        Public ReadOnly Property ProgressPercentage As Integer
            Get
                Return _ProgressPercentage
            End Get
        End Property

        Public ReadOnly Property AsyncErrorMessage As String
            Get
                Return _AsyncErrorMessage
            End Get
        End Property

        ''' <summary>Writes the zip out (when created or changed) and closes the file.</summary>
        Public Sub Close()
            If _Archive IsNot Nothing Then _Archive.Dispose()
            _Archive = Nothing
        End Sub

    End Class

End Namespace
