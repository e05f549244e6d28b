' Dialog for resetting one user's password: the constructor pre-fills the code box and keeps the
' user id, and Reset validates the fields before saving for that user.
Imports FinIntegrateADUserBusiness

Public Class S_ResetPassword
    Dim gclsResetPassword As New clsResetPassword
    Dim sUserId As String
    Public Sub New(ByRef sTempPassord As String, ByRef sTempUserId As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtResetPasswordCode.Text = sTempPassord
        ' Kept so btnReset_Click can pass it to gf_SaveRecord.
        Me.sUserId = sTempUserId
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        With gclsResetPassword
            ' The form stays open if validation or the save returns False, so the user can correct
            ' and retry.
            If .gf_Validate(mdiForm.ErrorProvider, txtResetPasswordSeriesNo, txtResetPasswordCode) = True Then
                If .gf_SaveRecord(sUserId) = True Then
                    gclsError.gf_ErrorHandler("ResetPassword", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                    Me.Close()
                End If
            End If
        End With

    End Sub
End Class
