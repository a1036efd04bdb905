' Adds the frame's user accounts and its software revision. User and UserCollection wrap the
' entries of a Compatibility.UserCollection: Download loads them, and each Add, Remove or Modify
' changes the entries and then calls Upload to send them back to the frame. SwRev prefers the
' revision that IsAlive stored from EMP and otherwise reads it from the main board's menu.
Namespace Global.MyClasses

    Partial Public Class Mainframe

        Private _Users As New UserCollection(Me)

        ''' <summary>The users of an EMP frame.</summary>
        Public ReadOnly Property Users As UserCollection
            Get
                Return _Users
            End Get
        End Property

        ''' <summary>The frame's software revision: EMP's answer, or the main board's "Sw Rev".</summary>
        Public ReadOnly Property SwRev As FirmwareRevision
            Get
                ' The EMP revision is used only when UseEmp is set and IsAlive has stored a
                ' non-empty one. Otherwise the main board's "Sw Rev" value is used with "!" and
                ' spaces trimmed, and a missing variable or empty value gives
                ' FirmwareRevision.Empty.
                If UseEmp AndAlso Not String.IsNullOrEmpty(_EmpRevision) Then Return New FirmwareRevision(_EmpRevision)
                Dim v As Board.MenuVariable = _MainBoard.Variables("Sw Rev")
                If v Is Nothing OrElse String.IsNullOrEmpty(v.CurrentValue) Then Return FirmwareRevision.Empty
                Return New FirmwareRevision(v.CurrentValue.Trim("!"c).Trim)
            End Get
        End Property

        ''' <summary>A user of an EMP frame; gid 200 (the restricted group) reads only, any other has full access.</summary>
        Public Class User
            Private _Users As UserCollection
            ''' <summary>
            ''' The same entry object the collection holds, so a change made through Modify is what
            ''' the next Upload sends.
            ''' </summary>
            Private _Entry As Compatibility.User

            Friend Sub New(ByVal Users As UserCollection, ByVal Entry As Compatibility.User)
                _Users = Users
                _Entry = Entry
            End Sub

            Public ReadOnly Property Username As String
                Get
                    Return _Entry.Username
                End Get
            End Property

            Public ReadOnly Property ReadOnlyUser As Boolean
                Get
                    Return _Entry.Gid = UserCollection.ReadOnlyGid
                End Get
            End Property

            ''' <summary>Renames the user, sets its password and access, and saves the frame's users.</summary>
            Public Sub Modify(ByVal Username As String, ByVal Password As String, ByVal ReadOnlyUser As Boolean)
                ' Username and Gecos are set to the same text, and the password is stored only as
                ' the result of UnixCrypt.Crypt.
                _Entry.Username = Username
                _Entry.Gecos = Username
                _Entry.CryptedPassword = UnixCrypt.Crypt(Password)
                _Entry.Gid = If(ReadOnlyUser, UserCollection.ReadOnlyGid, 0)
                ' Saves through the owning collection's Upload.
                _Users.Upload()
            End Sub
        End Class

        ''' <summary>The users of an EMP frame, from its /etc/passwd; every change is saved on the frame.</summary>
        Public Class UserCollection
            Implements IEnumerable(Of User)

            Public Const ReadOnlyGid As Integer = 200
            Private _Passwd As Compatibility.UserCollection

            Friend Sub New(ByVal Parent As Mainframe)
                _Passwd = New Compatibility.UserCollection(Parent)
            End Sub

            Public Sub Download()
                _Passwd.Download()
            End Sub

            Friend Sub Upload()
                _Passwd.Upload()
            End Sub

            ''' <summary>Nothing when no user has the name.</summary>
            Public Function User(ByVal Username As String) As User
                Dim Entry As Compatibility.User = _Passwd.User(Username)
                ' Each call builds a new wrapper, but it shares the entry, so wrappers for the
                ' same user see the same changes.
                Return If(Entry Is Nothing, Nothing, New User(Me, Entry))
            End Function

            Public Sub Add(ByVal Username As String, ByVal Password As String, ByVal ReadOnlyUser As Boolean)
                Dim Gid As Integer = If(ReadOnlyUser, ReadOnlyGid, 0)
                ' The uid comes from GetFirstFreeUid for the chosen group, the home is "/", the
                ' shell is "/bin/sh", and the user's name also fills the GECOS field.
                _Passwd.Add(New Compatibility.User(Username, UnixCrypt.Crypt(Password), _Passwd.GetFirstFreeUid(Gid), Gid, Username, "/", "/bin/sh"))
                _Passwd.Upload()
            End Sub

            Public Sub Remove(ByVal Username As String)
                ' The change is uploaded at once, as with Add and Modify.
                _Passwd.Remove(Username)
                _Passwd.Upload()
            End Sub

            Public Function GetEnumerator() As IEnumerator(Of User) Implements IEnumerable(Of User).GetEnumerator
                ' Wraps each entry in a new User on every enumeration, sharing the underlying
                ' entries.
                Return _Passwd.Select(Function(e) New User(Me, e)).GetEnumerator
            End Function

            Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
                Return GetEnumerator()
            End Function
        End Class

    End Class

End Namespace
