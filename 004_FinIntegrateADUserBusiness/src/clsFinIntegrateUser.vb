Imports FinIntegrateADUserControl

''' <summary>
''' The directory users set up for FinIntegrate: the ADUser table of FinIntegrate.xml at the saved
''' FinIntegrate location, checked against the saved Active Directory server and domain.
''' </summary>
Public Class clsFinIntegrateUser
    Private psDatabaseFile As String
    Private psServer As String
    Private psDomain As String
    Private pdsFinIntegrate As DataSet

    ''' <summary>
    ''' Loads the database and binds the summary grid (unless blnRetrieve), the user group combo
    ''' with no group chosen, and the group file lookup returning GroupName. blnCloseForm is set
    ''' when the settings or the database can't be read.
    ''' </summary>
    Public Sub gf_IntializeForm(ByVal dgvSummary As FinIntegrateADUser_DataGridView_Ext, ByVal txtUserId As TextBox, ByVal cmbUserGroup As ComboBox, ByVal cboGroupFile As FinIntegrateADUser_LookUp, ByRef blnCloseForm As Boolean, ByVal blnRetrieve As Boolean)
        Try
            With gf_ReadXml(gsDefaultFile)
                psDatabaseFile = clsExtended.IsDBStrNull(.Tables("FinIntegrate").Rows(0)("FinIntegrateLocation")) & "\FinIntegrate.xml"
                psServer = clsExtended.IsDBStrNull(.Tables("ActiveDirectory").Rows(0)("ActiveDirectoryServer"))
                psDomain = clsExtended.IsDBStrNull(.Tables("ActiveDirectory").Rows(0)("ActiveDirectoryDomain"))
            End With
            pdsFinIntegrate = gf_ReadXml(psDatabaseFile)

            If Not blnRetrieve Then
                dgvSummary.dgvData.DataSource = pdsFinIntegrate.Tables("ADUser")
            End If
            With cmbUserGroup
                .DataSource = pdsFinIntegrate.Tables("UserGroup")
                .DisplayMember = "UserGroupName"
                .ValueMember = "UserGroupId"
                .SelectedIndex = -1
            End With
            cboGroupFile.LookupDataBinding = pdsFinIntegrate.Tables("GroupFile")
            cboGroupFile.ReturnValue = "GroupName"
            blnCloseForm = False
        Catch ex As Exception
            gclsError.gf_ErrorHandler("InvalidFinIntegrateDatabase", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            blnCloseForm = True
        End Try
    End Sub

    Private Function pf_UserRow(ByVal sUserLogin As String) As DataRow
        For Each dr As DataRow In pdsFinIntegrate.Tables("ADUser").Rows
            If String.Compare(clsExtended.IsDBStrNull(dr("UserLogin")), sUserLogin, True) = 0 Then Return dr
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The GroupCode of the group file with this name, or Nothing when no group file has it.
    ''' </summary>
    Private Function pf_GroupCode(ByVal sGroupName As String) As String
        For Each dr As DataRow In pdsFinIntegrate.Tables("GroupFile").Rows
            If clsExtended.IsDBStrNull(dr("GroupName")) = sGroupName Then Return clsExtended.IsDBStrNull(dr("GroupCode"))
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' True when the directory of the saved server and domain holds an account with this login.
    ''' </summary>
    Private Function pf_FindInDirectory(ByVal sUserLogin As String) As Boolean
        Dim sPath As String = "LDAP://" & psServer & "/DC=" & psDomain.Replace(".", ",DC=")
        Using deRoot As New System.DirectoryServices.DirectoryEntry(sPath)
            Using dsSearch As New System.DirectoryServices.DirectorySearcher(deRoot)
                ' The login is data, not filter syntax: its special characters are escaped.
                dsSearch.Filter = "(sAMAccountName=" & sUserLogin.Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29").Replace(ChrW(0), "\00") & ")"
                Return dsSearch.FindOne() IsNot Nothing
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Delete needs a loaded user and a Yes. Save needs the login, the name, the group and, unless
    ''' the group is "2", a known group file; a new login must not be set up already and must be
    ''' found in the directory.
    ''' </summary>
    Public Function gf_Validate(ByVal ep As ErrorProvider, ByVal txtUserId As TextBox, ByVal txtUserName As TextBox, ByVal cmbUserGroup As ComboBox, ByVal sUserId As String, ByVal cboGroupFile As FinIntegrateADUser_LookUp, ByVal iPreviousGroupId As Integer, ByVal blnDelete As Boolean) As Boolean
        ep.Clear()
        If blnDelete Then
            If clsExtended.IsDBStrNull(sUserId) = "" Then
                Return gf_SetError(ep, txtUserId, "NoUserSelected")
            End If
            Return gclsError.gf_ErrorHandler("DeleteConfirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, False) = DialogResult.Yes
        End If

        If txtUserId.Text.Trim = "" Then
            Return gf_SetError(ep, txtUserId, "UserIdRequired")
        End If
        If txtUserName.Text.Trim = "" Then
            Return gf_SetError(ep, txtUserName, "UserNameRequired")
        End If
        If cmbUserGroup.SelectedValue Is Nothing Then
            Return gf_SetError(ep, cmbUserGroup, "UserGroupRequired")
        End If
        If cmbUserGroup.SelectedValue.ToString <> "2" AndAlso pf_GroupCode(cboGroupFile.Text) Is Nothing Then
            Return gf_SetError(ep, cboGroupFile, "GroupFileRequired")
        End If
        If clsExtended.IsDBStrNull(sUserId) = "" Then
            If pf_UserRow(txtUserId.Text.Trim) IsNot Nothing Then
                Return gf_SetError(ep, txtUserId, "UserExists")
            End If
            Try
                If Not pf_FindInDirectory(txtUserId.Text.Trim) Then
                    Return gf_SetError(ep, txtUserId, "UserNotInDirectory")
                End If
            Catch ex As Exception
                gclsError.gf_ErrorHandler("ActiveDirectoryUnreachable", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds the user (sUserId "") or updates the loaded one; the GroupCode comes from the picked
    ''' group file, "" for group "2".
    ''' </summary>
    Public Function gf_SaveRecord(ByVal sUserId As String, ByVal txtUserId As TextBox, ByVal txtUserName As TextBox, ByVal cmbUserGroup As ComboBox, ByVal cboGroupFile As FinIntegrateADUser_LookUp, ByVal iPreviousGroupId As Integer) As Boolean
        Try
            Dim dr As DataRow
            If clsExtended.IsDBStrNull(sUserId) = "" Then
                dr = pdsFinIntegrate.Tables("ADUser").NewRow
                dr("UserLogin") = txtUserId.Text.Trim
                pdsFinIntegrate.Tables("ADUser").Rows.Add(dr)
            Else
                dr = pf_UserRow(sUserId)
            End If
            dr("UserName") = txtUserName.Text.Trim
            dr("UserGroupId") = cmbUserGroup.SelectedValue.ToString
            If cmbUserGroup.SelectedValue.ToString = "2" Then
                dr("GroupCode") = ""
            Else
                dr("GroupCode") = pf_GroupCode(cboGroupFile.Text)
            End If
            gf_WriteXml(pdsFinIntegrate, psDatabaseFile)
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
    End Function

    Public Function gf_DeleteRecord(ByVal sUserId As String) As Boolean
        Try
            pdsFinIntegrate.Tables("ADUser").Rows.Remove(pf_UserRow(sUserId))
            gf_WriteXml(pdsFinIntegrate, psDatabaseFile)
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The user's login and name, in the first table of the set; no rows for an unknown user.
    ''' </summary>
    Public Function gf_RetrieveRecord(ByVal sUserId As String) As DataSet
        Dim ds As New DataSet
        Dim dtbl As DataTable = ds.Tables.Add("ADUser")
        dtbl.Columns.Add("UserLogin", GetType(String))
        dtbl.Columns.Add("UserName", GetType(String))
        Dim dr As DataRow = pf_UserRow(sUserId)
        If dr IsNot Nothing Then dtbl.Rows.Add(dr("UserLogin"), dr("UserName"))
        Return ds
    End Function

    ''' <summary>
    ''' The user's group id, and the name of the user's group file put in the lookup.
    ''' </summary>
    Public Sub gf_RetrieveRecord(ByVal sUserId As String, ByRef sUserGroupId As String, ByVal cboGroupFile As FinIntegrateADUser_LookUp)
        Dim dr As DataRow = pf_UserRow(sUserId)
        If dr Is Nothing Then Exit Sub
        sUserGroupId = clsExtended.IsDBStrNull(dr("UserGroupId"))
        For Each drGroup As DataRow In pdsFinIntegrate.Tables("GroupFile").Rows
            If clsExtended.IsDBStrNull(drGroup("GroupCode")) = clsExtended.IsDBStrNull(dr("GroupCode")) Then
                cboGroupFile.Text = clsExtended.IsDBStrNull(drGroup("GroupName"))
            End If
        Next
    End Sub
End Class
