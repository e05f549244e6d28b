''' <summary>
''' Login form. A successful credential check hides the form and opens a fresh menu child inside the
''' MDI parent, after closing any menu child already open. On load it shows the version and
''' initialises the login logic from an XML file in the startup folder. Cancel closes both the MDI
''' parent and this form. Forgot-password builds an 8-character random alphanumeric key and passes
''' it, with the typed user ID, to a modal reset dialog.
''' </summary>
Public Class S_Login
    Private pclsLogin As New FinIntegrateADUserBusiness.clsLogin
    Private pclsMain As New clsMain
    Private iCheckExistingChild As Integer = 0

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ' When the check fails, the form stays visible and no menu is shown.
        If pclsLogin.gf_RetrieveRecord(txtUserId, txtPassword) Then
            Me.Hide()
            gf_ShowMenu()
        End If
    End Sub

    Private Sub gf_ShowMenu()
        Dim fMenu As M_Menu
        Dim fChild As Form
        Dim fMenu1 As M_Menu

        Try
            ' Any open child named "M_Menu" is closed, and the flag is set to record that one
            ' existed.
            For Each fChild In mdiForm.MdiChildren
                If fChild.Name = "M_Menu" Then
                    fChild.Close()
                    iCheckExistingChild = 1
                End If
            Next

            ' The flag is never reset here, so after one menu child has been closed, later calls
            ' skip createMenu.
            If iCheckExistingChild = 0 Then
                fMenu1 = New M_Menu
                ' createMenu is given the tab menu of a separate instance, not the form shown
                ' below.
                pclsMain.createMenu(fMenu1.TabMenu, Me)
            End If

            fMenu = New M_Menu
            With fMenu
                .MdiParent = mdiForm
                .Show()
                .BringToFront()
            End With
            mdiForm.MenuStrip.Enabled = True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, False)
        End Try
    End Sub

    Private Sub S_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & Version

        Dim FilePath As String = System.Windows.Forms.Application.StartupPath() & "/FinIntegrateADUserDefault.xml"
        pclsLogin.gf_IntializeForm(FilePath)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mdiForm.Close()
        Me.Close()

    End Sub

    Private Sub btnForgotPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForgotPassword.Click
        Dim strGetKey As String
        Dim fResetPassword As S_ResetPassword
        Dim iIterator As Integer = 1
        Dim strArrayChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"
        Dim rndUser As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim bytRandom(3) As Byte
        Dim sb As New System.Text.StringBuilder
        Dim iKeyAdd As Integer

        For iIterator = 1 To 8 Step 1
            rndUser.GetBytes(bytRandom)
            ' Four random bytes are read as an unsigned value and reduced modulo 62, so a value of
            ' 130 gives index 6, which is "G".
            iKeyAdd = CInt(BitConverter.ToUInt32(bytRandom, 0) Mod CUInt(strArrayChars.Length))
            sb.Append(strArrayChars.Substring(iKeyAdd, 1))
        Next
        strGetKey = sb.ToString()

        fResetPassword = New S_ResetPassword(strGetKey, txtUserId.Text)
        fResetPassword.ShowDialog()

    End Sub
End Class
