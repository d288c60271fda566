Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The splash names the program while Main1_Load reads the installed products.
        ApplicationTitle.Text = My.Application.Info.Title
    End Sub

End Class
