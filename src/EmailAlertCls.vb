''' <summary>
''' The e-mail alert settings as project files of formats 5 to 9 hold them (BinaryFormatter keeps
''' the field names, so they must not change).
''' </summary>
<Serializable()> _
Public Class EmailAlertCls
    Public Enabled As Boolean
    Public ServerHost As String = ""
    Public ServerPort As UInt16
    Public Username As String = ""
    Public Password As String = ""
    Public SenderAddress As String = ""
    Public Recipients As New List(Of String)
End Class

''' <summary>
''' The e-mail alert settings from format 10 on, which adds the SSL choice.
''' </summary>
<Serializable()> _
Public Class EmailAlertCls10
    Public Enabled As Boolean
    Public ServerHost As String = ""
    Public ServerPort As UInt16
    Public UseSSL As Boolean
    Public Username As String = ""
    Public Password As String = ""
    Public SenderAddress As String = ""
    Public Recipients As New List(Of String)
End Class
