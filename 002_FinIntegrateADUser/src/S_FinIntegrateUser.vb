' Maintains user records through a two-tab form: a Summary grid of existing users and a Details
' tab for one user's login, name, user group and, for most groups, a group file. Loading,
' validation, saving, deleting and retrieval are handed to clsFinIntegrateUser, with the form
' passing its controls in and acting on the Boolean results. sUserId carries the record key
' between handlers, and mModified tracks unsaved edits. Because code that assigns Text raises
' DataTextChanged, each handler that fills or clears the controls resets mModified afterwards.
' Closing the form, or leaving the Details tab through the tab control, asks whether to save
' pending edits.
Imports FinIntegrateADUserControl
Imports FinIntegrateADUserBusiness
Imports System.Windows.Forms

Public Class S_FinIntegrateUser
    Inherits bsForm

    Private pclsFinIntegrateUser As clsFinIntegrateUser = New clsFinIntegrateUser
    ''' <summary>
    ''' Set to Changed by edits in the text fields and back to NoChange after each load, save,
    ''' delete, clear or discarded prompt; it is passed to gf_CloseForm when closing or leaving the
    ''' Details tab.
    ''' </summary>
    Private mModified As clsData.Modified
    ''' <summary>
    ''' Key of the user being edited, taken from the grid's first column; empty means the Details
    ''' tab holds a new entry, and validate, save and delete all receive it.
    ''' </summary>
    Dim sUserId As String
    ''' <summary>
    ''' Group number loaded with the current record, 0 after ClearForm or when none was found; it is
    ''' passed to validation and save alongside the newly chosen group.
    ''' </summary>
    Dim iPreviousGroupId As Integer
    ''' <summary>
    ''' Held at 1 only while the close button's prompt runs, so tabpDetails_Leave does not raise a
    ''' second prompt during it.
    ''' </summary>
    Dim iClickTime As Integer
    Dim iDeleteDirty As Integer
    ''' <summary>
    ''' Passed into gf_IntializeForm and checked in Shown, which closes the form when it is True.
    ''' </summary>
    Dim blnCloseForm As Boolean

    Private Sub S_FinIntegrateUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call pclsFinIntegrateUser.gf_IntializeForm(dgvSummary, txtUserId, CmbUserGroup, cboFinIntegrateGroupFile, Me.blnCloseForm, False)
        Me.txtUserId.Focus()
        mModified = clsData.Modified.NoChange

    End Sub

    Private Sub S_FinIntegrateUser_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.blnCloseForm = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs once the lookup grid is bound, when its columns exist; GroupCode is hidden and the
    ''' other two columns get readable headers and widths.
    ''' </summary>
    Private Sub cboFinIntegrateGroupFile_DataCompleteBinding(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles cboFinIntegrateGroupFile.DataCompleteBinding
        With Me.cboFinIntegrateGroupFile.frmLookUpDGV.dgvLookUp
            .Columns.Item("GroupCode").Visible = False
            .Columns.Item("GroupCode2").HeaderText = "Group Code"
            .Columns.Item("GroupCode2").Width = 90
            .Columns.Item("GroupName").HeaderText = "Group File"
            .Columns.Item("GroupName").Width = 150
        End With
    End Sub

    Private Sub ToolStrip_ToolBarbtnSave_Click() Handles ToolStrip.ToolBarbtnSave_Click
        With pclsFinIntegrateUser
            ' The last argument False selects save validation; the delete handler passes True.
            If .gf_Validate(mdiForm.ErrorProvider, txtUserId, txtUserName, CmbUserGroup, sUserId, cboFinIntegrateGroupFile, iPreviousGroupId, False) Then
                If .gf_SaveRecord(sUserId, txtUserId, txtUserName, CmbUserGroup, cboFinIntegrateGroupFile, iPreviousGroupId) Then
                    ' After a successful save the grid is reloaded and the Details tab emptied.
                    ' sUserId is cleared so the next save is a new entry, and mModified is reset
                    ' last because ClearForm's text assignments mark the form as changed.
                    Call .gf_IntializeForm(dgvSummary, txtUserId, CmbUserGroup, cboFinIntegrateGroupFile, Me.blnCloseForm, False)
                    Call ClearForm()
                    sUserId = ""
                    Me.txtUserId.Focus()
                    mModified = clsData.Modified.NoChange
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Save path for a Yes answer to the close prompt; if validation or save fails, the form stays
    ''' open with the edits still in the controls.
    ''' </summary>
    Private Sub pf_FormSaveNClose()
        With pclsFinIntegrateUser
            If .gf_Validate(mdiForm.ErrorProvider, txtUserId, txtUserName, CmbUserGroup, sUserId, cboFinIntegrateGroupFile, iPreviousGroupId, False) Then
                If .gf_SaveRecord(sUserId, txtUserId, txtUserName, CmbUserGroup, cboFinIntegrateGroupFile, iPreviousGroupId) Then
                    mModified = clsData.Modified.NoChange
                    Me.Close()
                End If
            End If
        End With
    End Sub

    Private Sub ToolStrip_ToolBarbtnDelete_Click() Handles ToolStrip.ToolBarbtnDelete_Click
        With pclsFinIntegrateUser
            If .gf_Validate(mdiForm.ErrorProvider, txtUserId, txtUserName, CmbUserGroup, sUserId, cboFinIntegrateGroupFile, iPreviousGroupId, True) Then
                If .gf_DeleteRecord(sUserId) = True Then
                    Call .gf_IntializeForm(dgvSummary, txtUserId, CmbUserGroup, cboFinIntegrateGroupFile, Me.blnCloseForm, False)
                    Call ClearForm()
                    mModified = clsData.Modified.NoChange
                    ' When the Details tab was showing, this switch raises
                    ' tabInfomation_SelectedIndexChanged, which clears and reloads again.
                    Me.tabInfomation.SelectTab("tabpSummary")
                End If
            End If
        End With
    End Sub

    Private Sub ToolStrip_ToolBarbtnClose_Click() Handles ToolStrip.ToolBarbtnClose_Click
        ' Marks the close as in progress so tabpDetails_Leave exits without a second prompt if
        ' focus leaves the tab during the dialog or the close.
        iClickTime = 1
        Dim dlgResult As Windows.Forms.DialogResult = clsData.gf_CloseForm(Me, mModified)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            Call pf_FormSaveNClose()
        ElseIf dlgResult = Windows.Forms.DialogResult.No Then
            ' The form has closed unsaved. After Cancel, or a save that failed, the edits are still
            ' pending and the next close or leave asks again.
            mModified = clsData.Modified.NoChange
        End If
        iClickTime = 0
    End Sub

    ''' <summary>
    ''' Fires for typing and for code assigning Text alike, so ClearForm and RetrieveFormData leave
    ''' mModified as Changed until their callers reset it.
    ''' </summary>
    Private Sub DataTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserId.TextChanged, txtUserName.TextChanged, cboFinIntegrateGroupFile.TextChanged
        mdiForm.ErrorProvider.Clear()
        mModified = clsData.Modified.Changed
    End Sub

    Private Sub dgvSummary_labelAdd_Click() Handles dgvSummary.labelAdd_Click
        sUserId = ""
        Call ClearForm()
        Me.txtUserId.Focus()
        Me.tabInfomation.SelectTab("tabpDetails")
        mModified = clsData.Modified.NoChange
    End Sub

    Private Sub dgvSummary_DoubleClick() Handles dgvSummary.DGV_Ext_CellDoubleClick
        ' An empty grid has no current row to read, so nothing is loaded.
        If dgvSummary.dgvData.RowCount <= 0 Then
            Exit Sub
        Else
            ' The first cell of the current row is taken as the user key for RetrieveFormData.
            sUserId = clsExtended.IsDBStrNull(dgvSummary.dgvData.CurrentRow.Cells(0).Value)
        End If
        Me.tabInfomation.SelectTab("tabpDetails")
        Call RetrieveFormData(sUserId)
        Me.txtUserId.Focus()
        iDeleteDirty = 1
        mModified = clsData.Modified.NoChange
    End Sub

    ''' <summary>
    ''' Clears the Details tab and reinitialises the controls with the retrieval flag True. It then
    ''' fills login and name from the first row of the first table; a result with no tables or no
    ''' rows leaves the tab empty.
    ''' </summary>
    Private Sub RetrieveFormData(ByVal sUserId As String)
        Call ClearForm()

        'Retrieve Data
        Dim dsData As DataSet
        With pclsFinIntegrateUser
            Call .gf_IntializeForm(dgvSummary, txtUserId, CmbUserGroup, cboFinIntegrateGroupFile, Me.blnCloseForm, True)

            dsData = .gf_RetrieveRecord(sUserId)
        End With

        'Display user details
        With dsData

            If .Tables.Count > 0 Then
                With .Tables(0)
                    If .Rows.Count > 0 Then
                        Me.txtUserId.Text = .Rows(0).Item("UserLogin")
                        Me.txtUserName.Text = .Rows(0).Item("UserName")
                        ' A loaded user's login stays locked; ClearForm re-enables it for a new
                        ' entry.
                        Me.txtUserId.Enabled = False
                        Dim UserGroupId As String = ""
                        ' If UserGroupId is still empty after this call, no group is selected and
                        ' iPreviousGroupId stays 0 from ClearForm.
                        pclsFinIntegrateUser.gf_RetrieveRecord(sUserId, UserGroupId, cboFinIntegrateGroupFile)
                        If UserGroupId <> "" Then
                            iPreviousGroupId = CInt(UserGroupId)
                            ' Setting SelectedValue can raise CmbUserGroup_SelectedIndexChanged,
                            ' but the visibility set just below runs afterwards and takes effect.
                            CmbUserGroup.SelectedValue = UserGroupId
                        End If
                        ' For example, "5" gives iPreviousGroupId 5 and a group file that is
                        ' visible but locked, "2" hides the group file, and an empty value shows
                        ' it enabled so a file can be chosen.
                        If UserGroupId = "2" Then
                            Me.lblFinIntegrateGroupFile.Visible = False
                            Me.cboFinIntegrateGroupFile.Visible = False
                        Else
                            Me.lblFinIntegrateGroupFile.Visible = True
                            Me.cboFinIntegrateGroupFile.Visible = True
                            If UserGroupId <> "" Then
                                Me.cboFinIntegrateGroupFile.Enabled = False
                            Else
                                Me.cboFinIntegrateGroupFile.Enabled = True
                            End If
                        End If
                    End If
                End With
            End If

        End With
    End Sub

    Private Sub ClearForm()
        Me.txtUserId.Text = ""
        Me.txtUserName.Text = ""
        Me.txtUserId.Enabled = True
        Me.CmbUserGroup.SelectedText = ""
        iPreviousGroupId = 0
        Me.CmbUserGroup.Enabled = True
        ' The group file lookup starts hidden and appears once a group other than "2" is selected.
        Me.lblFinIntegrateGroupFile.Visible = False
        Me.cboFinIntegrateGroupFile.Text = ""
        Me.cboFinIntegrateGroupFile.Enabled = True
        Me.cboFinIntegrateGroupFile.Visible = False

    End Sub

    Private Sub CmbUserGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUserGroup.SelectedIndexChanged
        ' SelectedValue is Nothing when no item is selected, so ToString throws; the Catch hides
        ' the lookup just as for group "2".
        Try
            If Me.CmbUserGroup.SelectedValue.ToString <> "2" Then
                Me.lblFinIntegrateGroupFile.Visible = True
                Me.cboFinIntegrateGroupFile.Visible = True
            Else
                Me.lblFinIntegrateGroupFile.Visible = False
                Me.cboFinIntegrateGroupFile.Visible = False
            End If
        Catch ex As Exception
            Me.lblFinIntegrateGroupFile.Visible = False
            Me.cboFinIntegrateGroupFile.Visible = False
        End Try
    End Sub

    Private Sub tabInfomation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabInfomation.SelectedIndexChanged
        ' Returning to Summary drops any unsaved entry and reloads the grid.
        If Me.tabInfomation.SelectedIndex = 0 Then 'Select tab Summary
            sUserId = ""
            Call ClearForm()
            mdiForm.ErrorProvider.Clear()
            mModified = clsData.Modified.NoChange
            Call pclsFinIntegrateUser.gf_IntializeForm(dgvSummary, txtUserId, CmbUserGroup, cboFinIntegrateGroupFile, Me.blnCloseForm, False)
            Me.txtUserId.Focus()
        End If

    End Sub

    Private Sub tabpDetails_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabpDetails.Leave
        ' Skipped while the close button's own prompt is running.
        If iClickTime = 1 Then
            Exit Sub
        ElseIf Me.tabInfomation.Focused Then
            If clsData.gf_CloseForm(mModified) = Windows.Forms.DialogResult.Yes Then
                ' A save that fails keeps the edits pending.
                Call Me.ToolStrip_ToolBarbtnSave_Click()
            Else
                ' Any answer other than Yes discards the pending-edit state.
                mModified = clsData.Modified.NoChange
            End If
        End If

    End Sub

End Class
