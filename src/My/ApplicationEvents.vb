' Writes log entries through My.Application.Log when the application starts and shuts down, and
' logs any unhandled exception at Critical level.
Namespace My
    Partial Friend Class MyApplication


#Region "アプリケーション イベント"
        ''' <summary>
        ''' e.ExitApplication is left at its default, so the application still closes after this
        ''' entry is written.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            My.Application.Log.WriteException(e.Exception, TraceEventType.Critical, "強制終了しました。")
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            My.Application.Log.WriteEntry("アプリケーションの開始")
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shutdown
            My.Application.Log.WriteEntry("アプリケーションの終了")
        End Sub
#End Region

    End Class

End Namespace
