' A password-change form: on load, clsUser fills the user ID and name boxes using a licence file
' in the startup folder, and Save checks the old, new and repeated password fields before passing
' the new password and that same file path to clsUser.
Imports FinIntegrateADUserBusiness

Public Class S_User

#Region "Class Member Declarations"
    ''' <summary>
    ''' One instance serves both load and save, so any state set during initialisation is still
    ''' there when saving.
    ''' </summary>
    Private pclsUser As New clsUser
#End Region

#Region "Form Operation - SubRoutine"
    Private Sub S_User_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pclsUser.gf_IntializeForm(Application.StartupPath & "\FinIntegrateADUser_Securities.lic", txtUserID, txtUserName)

    End Sub

    Private Sub ToolStrip_ToolBarbtnClose_Click() Handles ToolStrip.ToolBarbtnClose_Click
        Me.Close()
    End Sub

    Private Sub ToolStrip_ToolBarbtnSave_Click() Handles ToolStrip.ToolBarbtnSave_Click

        With pclsUser
            If .gf_Validate(My.Forms.mdiForm.ErrorProvider, txtOldPassword, txtPassword, txtRePassword) Then
                ' The form closes only when both validation and saving return True; otherwise it
                ' stays open so the entries can be corrected.
                If .gf_SaveRecord(txtPassword, Application.StartupPath & "\FinIntegrateADUser_Securities.lic") Then
                    Me.Close()
                End If
            End If
        End With

    End Sub
#End Region

End Class
