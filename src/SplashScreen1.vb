Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplicationTitle.Text = My.Application.Info.Title
        Version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub

    ''' <summary>
    ''' Form1_Load refreshes the splash before it sleeps. Mono maps and paints a new window only while
    ''' messages are processed, so they are processed here first.
    ''' </summary>
    Public Overrides Sub Refresh()
        Application.DoEvents()
        MyBase.Refresh()
    End Sub

End Class
