''' <summary>
''' Defines the serializable site shapes SerializationSite_4 through _12, each holding a name, a map
''' position and that variant's mainframe array. All nine share the same fields and differ only in
''' which same-numbered SerializationMainframe type they hold, so a project variant, its sites and
''' its mainframes line up by number.
''' </summary>
<Serializable()> _
Public Class SerializationSite_4
    Public SiteName As String
    ''' <summary>
    ''' Point is a value type, so an unset Location is stored as (0,0) rather than as Nothing.
    ''' </summary>
    Public Location As Point
    ''' <summary>
    ''' Left as Nothing until assigned, so code walking Mainframes has to allow for that as well as
    ''' for an empty array.
    ''' </summary>
    Public Mainframes() As SerializationMainframe_4
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_5
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_5
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_6
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_6
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_7
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_7
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_8
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_8
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_9
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_9
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_10
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_10
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_11
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_11
    Public SelectedMainframe As Integer
End Class

<Serializable()> _
Public Class SerializationSite_12
    Public SiteName As String
    Public Location As Point
    Public Mainframes() As SerializationMainframe_12
    Public SelectedMainframe As Integer
End Class
