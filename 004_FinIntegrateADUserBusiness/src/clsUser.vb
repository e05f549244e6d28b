''' <summary>
''' Changes the password of the first user of the User table in the given licence file.
''' gf_IntializeForm must run first: it keeps the file path and that user's id in fields.
''' gf_Validate uses those fields to reread the stored password, and gf_SaveRecord uses the id to
''' find the row to update.
''' </summary>
Public Class clsUser
    Private psFilePath As String
    Private psUserId As String

    ''' <summary>
    ''' Shows the admin user of the licence file and keeps the file and the id for the save.
    ''' </summary>
    Public Sub gf_IntializeForm(ByVal sFilePath As String, ByVal txtUserID As TextBox, ByVal txtUserName As TextBox)
        Try
            psFilePath = sFilePath
            With gf_ReadXml(sFilePath).Tables("User")
                If .Rows.Count > 0 Then
                    psUserId = clsExtended.IsDBStrNull(.Rows(0)("UserId"))
                    txtUserID.Text = psUserId
                    txtUserName.Text = clsExtended.IsDBStrNull(.Rows(0)("UserName"))
                End If
            End With
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' The old password must be the stored one, the new one not blank and its confirmation equal.
    ''' </summary>
    Public Function gf_Validate(ByVal ep As ErrorProvider, ByVal txtOldPassword As TextBox, ByVal txtPassword As TextBox, ByVal txtRePassword As TextBox) As Boolean
        ep.Clear()
        Try
            ' The file is reread here, so the check uses the password stored now, not the one at
            ' load.
            Dim dr As DataRow = gf_UserRow(gf_ReadXml(psFilePath), psUserId)
            ' The comparison is untrimmed and exact; a user id missing from the file also fails as
            ' a wrong old password.
            If dr Is Nothing OrElse clsExtended.IsDBStrNull(dr("Password")) <> txtOldPassword.Text Then
                Return gf_SetError(ep, txtOldPassword, "InvalidOldPassword")
            End If
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
        ' Only the blank test trims, so "  x " passes and is stored with its spaces.
        If txtPassword.Text.Trim = "" Then
            Return gf_SetError(ep, txtPassword, "PasswordRequired")
        End If
        If txtRePassword.Text <> txtPassword.Text Then
            Return gf_SetError(ep, txtRePassword, "PasswordMismatch")
        End If
        Return True
    End Function

    Public Function gf_SaveRecord(ByVal txtPassword As TextBox, ByVal sFilePath As String) As Boolean
        Try
            Dim ds As DataSet = gf_ReadXml(sFilePath)
            ' Writes to the path passed in but finds the row by psUserId; if that id is not in the
            ' file, the row is Nothing and the save fails through the error handler.
            gf_UserRow(ds, psUserId)("Password") = txtPassword.Text
            gf_WriteXml(ds, sFilePath)
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
    End Function
End Class
