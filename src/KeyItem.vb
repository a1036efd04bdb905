''' <summary>
''' One firmware option of the key licence table: its name and its MSB and LSB keys, each shown as
''' four dotted bytes (nnn.nnn.nnn.nnn).
''' </summary>
Public Class KeyItem

    Public Property KeyName As String
        Get
            Return lblName.Text
        End Get
        Set(value As String)
            lblName.Text = value
        End Set
    End Property

    Public Property MSB As String
        Get
            Return txtMsbKey.Text
        End Get
        Set(value As String)
            txtMsbKey.Text = value
        End Set
    End Property

    Public Property LSB As String
        Get
            Return txtLsbKey.Text
        End Get
        Set(value As String)
            txtLsbKey.Text = value
        End Set
    End Property

End Class
