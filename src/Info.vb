''' <summary>
''' Shows the application's title and version on the form's two labels.
''' </summary>
Public Class Info

    Private Sub Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label1.Text = My.Application.Info.Title
        Label2.Text = My.Application.Info.Version.ToString

    End Sub

End Class
