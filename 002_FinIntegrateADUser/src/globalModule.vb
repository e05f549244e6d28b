Imports FinIntegrateADUserBusiness
Module globalModule
    Public gclsLogin As clsLogin
    Public gclsMain As clsMain
    Public gclsError As clsError
    Public gclsCloseButtonRemove As clsCloseButtonRemove
    Public Version As String
    Public SplashFrom As Animated

    ''' <summary>
    ''' Any exception is swallowed, so a failure leaves later globals as Nothing.
    ''' </summary>
    Public Sub gf_ApplicationMain()
        Try
            gclsLogin = New clsLogin()
            gclsMain = New clsMain()
            gclsError = New clsError()
            gclsCloseButtonRemove = New clsCloseButtonRemove()
            Version = "1.3.0"
        Catch Ex As Exception

        End Try
    End Sub
    Public Sub BackgroundProcessBar()
        Try
            SplashFrom = New Animated()
            SplashFrom.Parent = Nothing
            ' Run blocks until the splash closes, so BringToFront runs only afterwards. A modal
            ' splash would leave the caller's window disabled once this thread is aborted.
            Application.Run(SplashFrom)
            SplashFrom.BringToFront()

        Catch Ex As Exception
            ' The caller ends the splash by aborting this thread, so it is closed here.
            If SplashFrom IsNot Nothing AndAlso Not SplashFrom.IsDisposed Then SplashFrom.Close()

        End Try
    End Sub
End Module
