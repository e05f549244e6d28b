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
            ' splash would leave the caller's window disabled.
            Application.Run(SplashFrom)
            SplashFrom.BringToFront()

        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ends the splash of BackgroundProcessBar: once it has its window, it is closed on its own
    ''' thread, and that thread is waited for. Under Mono, aborting the thread breaks the X11 state
    ''' when the abort lands in the splash's window creation or drawing.
    ''' </summary>
    Public Sub gf_EndProcessBar(ByVal logicalthread As Threading.Thread)
        Threading.SpinWait.SpinUntil(Function() SplashFrom IsNot Nothing AndAlso SplashFrom.IsHandleCreated, 5000)
        SplashFrom.BeginInvoke(New MethodInvoker(AddressOf SplashFrom.Close))
        logicalthread.Join(5000)
    End Sub
End Module
