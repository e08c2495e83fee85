''' <summary>
''' On load, shows the application's title and, after バージョン, its version number.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelTitle.Text = My.Application.Info.Title
        LabelVersion.Text = "バージョン " & My.Application.Info.Version.ToString
    End Sub
End Class
