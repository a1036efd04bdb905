''' <summary>The form of the password in EmailAlert.ini: its UTF-8 bytes in Base64.</summary>
Public Class Base64Encryption

    Public Shared Function Decode(ByVal value As String) As String
        If String.IsNullOrEmpty(value) Then Return ""
        Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(value))
    End Function

End Class
