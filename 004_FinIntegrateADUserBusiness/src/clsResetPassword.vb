Public Class clsResetPassword
    ''' <summary>
    ''' The reset key must be given, and must be the one issued for the reset code shown.
    ''' </summary>
    Public Function gf_Validate(ByVal ep As ErrorProvider, ByVal txtResetPasswordSeriesNo As TextBox, ByVal txtResetPasswordCode As TextBox) As Boolean
        ep.Clear()
        If txtResetPasswordSeriesNo.Text.Trim = "" Then
            Return gf_SetError(ep, txtResetPasswordSeriesNo, "ResetKeyRequired")
        End If
        If Not clsResetKey.gf_CheckKey(txtResetPasswordCode.Text, txtResetPasswordSeriesNo.Text.Trim) Then
            gclsError.gf_ErrorHandler("InvalidResetKey", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets the password of this user in the licence file back to "admin".
    ''' </summary>
    Public Function gf_SaveRecord(ByVal sUserId As String) As Boolean
        Try
            Dim ds As DataSet = gf_ReadXml(gsSecuritiesFile)
            Dim dr As DataRow = gf_UserRow(ds, sUserId)
            If dr IsNot Nothing Then
                dr("Password") = "admin"
                gf_WriteXml(ds, gsSecuritiesFile)
                Return True
            End If
            gclsError.gf_ErrorHandler("UserNotFound", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
        Return False
    End Function
End Class
