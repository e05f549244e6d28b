Public Class clsLogin
    ''' <summary>
    ''' Creates the settings file, with one row of empty values in each table, when it does not
    ''' exist yet.
    ''' </summary>
    Public Sub gf_IntializeForm(ByVal sFilePath As String)
        Try
            If System.IO.File.Exists(sFilePath) Then Exit Sub
            Dim ds As New DataSet
            With ds.Tables.Add("FinIntegrate")
                .Columns.Add("FinIntegrateLocation", GetType(String))
                .Rows.Add("")
            End With
            With ds.Tables.Add("ActiveDirectory")
                .Columns.Add("ActiveDirectoryServer", GetType(String))
                .Columns.Add("ActiveDirectoryDomain", GetType(String))
                .Rows.Add("", "")
            End With
            gf_WriteXml(ds, sFilePath)
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' True when the licence file holds this user id with this password.
    ''' </summary>
    Public Function gf_RetrieveRecord(ByVal txtUserId As TextBox, ByVal txtPassword As TextBox) As Boolean
        Try
            For Each dr As DataRow In gf_ReadXml(gsSecuritiesFile).Tables("User").Rows
                If clsExtended.IsDBStrNull(dr("UserId")) = txtUserId.Text And clsExtended.IsDBStrNull(dr("Password")) = txtPassword.Text Then
                    Return True
                End If
            Next
            gclsError.gf_ErrorHandler("InvalidLogin", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            txtPassword.Focus()
            txtPassword.SelectAll()
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
        Return False
    End Function
End Class
