Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Clears the designer placeholder texts so only the background image shows.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplicationTitle.Text = ""
        Version.Text = ""
        Copyright.Text = ""
    End Sub

End Class
