''' <summary>
''' Fills the splash screen's title and version labels from the assembly information when the form
''' loads.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplicationTitle.Text = My.Application.Info.Title
        Version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub
End Class
