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
            Dim dr As DataRow = gf_UserRow(gf_ReadXml(gsSecuritiesFile), txtUserId.Text)
            If dr IsNot Nothing AndAlso clsExtended.IsDBStrNull(dr("Password")) = txtPassword.Text Then
                Return True
            End If
            gclsError.gf_ErrorHandler("InvalidLogin", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            txtPassword.Focus()
            txtPassword.SelectAll()
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
        Return False
    End Function
End Class
