' Edits a single company name through clsSCompany, which does the loading, checking and saving.
' Both loading and saving receive the same licence file path under the application's startup
' folder, together with txtCompanyName. Closing this form never prompts about unsaved edits.
Imports FinIntegrateADUserBusiness

Public Class S_Company
    Inherits bsSingle

    Private pclsSCompany As New clsSCompany

#Region "Form Load"

    Private Sub S_Company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call pclsSCompany.gf_IntializeForm(Application.StartupPath & "\FinIntegrateADUser_Securities.lic", txtCompanyName)
    End Sub

#End Region

#Region "Tool Strip"

    Private Sub ToolStrip_ToolBarbtnClose_Click() Handles ToolStrip.ToolBarbtnClose_Click
        Me.Close()
    End Sub

    Private Sub ToolStrip_ToolBarbtnSave_Click() Handles ToolStrip.ToolBarbtnSave_Click
        With pclsSCompany
            ' The form stays open when validation or saving fails, so the user can correct the
            ' name and try again.
            If .gf_Validate(mdiForm.ErrorProvider, txtCompanyName) Then
                If .gf_SaveRecord(Application.StartupPath & "\FinIntegrateADUser_Securities.lic", txtCompanyName) Then
                    Me.Close()
                End If
            End If
        End With
    End Sub

#End Region

End Class
