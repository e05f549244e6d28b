' Lets the user pick a folder location, typed in or chosen with a folder browser, and saves it
' through clsFinIntegrate. mModified records whether txtLocation has changed since the form
' loaded. clsData.gf_CloseForm uses that flag to decide what to ask when the form is closed. A Yes
' answer runs the same validate-then-save routine as the Save button, which closes the form only
' when both steps succeed.
Imports FinIntegrateADUserBusiness

Public Class S_FinIntegrate
    Inherits bsSingle

#Region "Declaration"

    Private pclsFinIntegrate As New clsFinIntegrate
    Private mModified As clsData.Modified

#End Region

#Region "Form Load"

    Private Sub S_FinIntegrate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call pclsFinIntegrate.gf_IntializeForm(txtLocation)

        ' This is reset after initialisation, so a TextChanged raised while the form is being
        ' filled in is not counted as a user edit.
        mModified = clsData.Modified.No
    End Sub

#End Region

#Region "Tool Strip"

    Private Sub ToolStrip_ToolBarbtnClose_Click() Handles ToolStrip.ToolBarbtnClose_Click
        Dim dlgResult As Windows.Forms.DialogResult = clsData.gf_CloseForm(Me, mModified)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            ' Closing here depends on the save: if validation or saving fails, the form stays open
            ' with mModified still Yes.
            Call ToolStrip_ToolBarbtnSave_Click()
        ElseIf dlgResult = Windows.Forms.DialogResult.No Then
            ' Cleared only when the form has closed unsaved; after Cancel, or a save that failed,
            ' the next close asks again.
            mModified = clsData.Modified.No
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Cancelling leaves the text as it was, while accepting assigns the path, which raises
        ' TextChanged and marks the form modified.
        If Not FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub
        Me.txtLocation.Text = FolderBrowserDialog.SelectedPath
    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        mModified = clsData.Modified.Yes
    End Sub

    Private Sub ToolStrip_ToolBarbtnSave_Click() Handles ToolStrip.ToolBarbtnSave_Click
        With pclsFinIntegrate
            If .gf_Validate(mdiForm.ErrorProvider, txtLocation) Then
                If .gf_SaveRecord(mdiForm.ErrorProvider, txtLocation) Then
                    Me.Close()
                End If
            End If
        End With
    End Sub

#End Region

End Class
