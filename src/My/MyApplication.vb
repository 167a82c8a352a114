Namespace My
    ''' <summary>
    ''' Start of the program: the splash, the login, then the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = New logo
        End Sub

        Protected Overrides Function OnStartup(ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) As Boolean
            ' The splash is shown for its minimum time and taken away before the login.
            System.Threading.Thread.Sleep(Me.MinimumSplashScreenDisplayTime)
            Me.HideSplashScreen()
            Dim acceso As New Login
            e.Cancel = acceso.ShowDialog() <> DialogResult.OK
            Return MyBase.OnStartup(e)
        End Function

        ' Windows reports a fault the screens leave uncaught and goes on. Mono's DataGrid throws on leaving a grid that has
        ' no list yet, where Windows' does nothing: that one is passed over.
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            If Not (TypeOf e.Exception Is NullReferenceException AndAlso e.Exception.TargetSite IsNot Nothing AndAlso e.Exception.TargetSite.Name = "OnLeave") Then MsgBox(e.Exception.Message, MsgBoxStyle.Critical)
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New FrmPrincipal
        End Sub
    End Class
End Namespace
