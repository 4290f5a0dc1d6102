''' <summary>
''' Splash screen that My.Application shows while Form1 loads: the program's name and version.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ApplicationTitle.Text = My.Application.Info.Title
        Version.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
