Module globalModule

    'Object for Animation of Splash Screen form
    Public SplashFrom As Animated

    ''' <summary>
    ''' Created at module load, so messages work even before gf_ApplicationMain replaces it.
    ''' </summary>
    Public gclsError As New clsError

    ' Initializes the resources and the error class
    Public Sub gf_ApplicationMain()
        ' Failures are swallowed; missing resources then show as "[?:key]".
        Try
            'Creates an instance of the error class
            clsError.resourcesError.InitializeResources()
            gclsError = New clsError
        Catch ex As Exception
        End Try
    End Sub

    ' displays the splash screen
    Public Sub BackgroundProcessBar()
        Try
            SplashFrom = New Animated
            SplashFrom.Parent = Nothing
            ' ShowDialog blocks, so the next line runs only after the splash closes.
            SplashFrom.ShowDialog()
            SplashFrom.BringToFront()
        Catch ex As Exception
        End Try
    End Sub

End Module
