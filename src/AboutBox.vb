''' <summary>
''' Shows the program's title, version, copyright, company and description from its assembly
''' information.
''' </summary>
Public Class AboutBox

    ''' <summary>
    ''' Fills the window's caption and labels once, when the form loads, from the assembly
    ''' information.
    ''' </summary>
    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ApplicationTitle As String = My.Application.Info.Title
        ' An empty Title falls back to the assembly name without its last extension, so the
        ' caption never reads just "About ".
        If ApplicationTitle = "" Then ApplicationTitle = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        Text = "About " & ApplicationTitle
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub

End Class
