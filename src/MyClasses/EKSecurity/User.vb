Namespace Global.MyClasses.EKSecurity

    ''' <summary>A user of the program, kept in the USERS file and in projects.</summary>
    <Serializable()> _
    Public Class User

        ''' <summary>
        ''' A user may change everything (Admin, also spelled Full) or only look (Operator, also
        ''' spelled Read). Each pair is one value, so either spelling matches. Full and Read come
        ''' second in their pairs: then ToString gives "Full", which the security dialog shows and
        ''' reads back.
        ''' </summary>
        Public Enum UserType
            Admin = 0
            Full = 0
            [Operator] = 1
            Read = 1
        End Enum

        Public Username As String
        Public Password As String
        Public AccessType As UserType

    End Class

    ''' <summary>The program's users, found by name.</summary>
    <Serializable()> _
    Public Class UserCollection
        Inherits CollectionBase

        Public Sub Add(ByVal item As User)
            List.Add(item)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As User
            Get
                Return CType(List(index), User)
            End Get
        End Property

        ''' <summary>The user with this name, or Nothing.</summary>
        Public Function User(ByVal username As String) As User
            For Each u As User In List
                If u.Username = username Then Return u
            Next
            Return Nothing
        End Function

    End Class

End Namespace
