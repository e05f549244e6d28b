''' <summary>
''' Keeps one company name in the first row of the Company table, in the file whose path each call
''' receives. The class holds no state, so the caller must pass the same path to gf_IntializeForm
''' and gf_SaveRecord.
''' </summary>
Public Class clsSCompany
    Public Sub gf_IntializeForm(ByVal sFilePath As String, ByVal txtCompanyName As TextBox)
        Try
            With gf_ReadXml(sFilePath).Tables("Company")
                ' An empty table leaves the box as it was.
                If .Rows.Count > 0 Then txtCompanyName.Text = clsExtended.IsDBStrNull(.Rows(0)("CompanyName"))
            End With
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
    End Sub

    Public Function gf_Validate(ByVal ep As ErrorProvider, ByVal txtCompanyName As TextBox) As Boolean
        ep.Clear()
        If txtCompanyName.Text.Trim = "" Then
            Return gf_SetError(ep, txtCompanyName, "CompanyNameRequired")
        End If
        Return True
    End Function

    Public Function gf_SaveRecord(ByVal sFilePath As String, ByVal txtCompanyName As TextBox) As Boolean
        Try
            Dim ds As DataSet = gf_ReadXml(sFilePath)
            With ds.Tables("Company")
                ' The first save adds the row, so a file whose Company table is empty still saves.
                If .Rows.Count = 0 Then .Rows.Add()
                .Rows(0)("CompanyName") = txtCompanyName.Text.Trim
            End With
            gf_WriteXml(ds, sFilePath)
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
    End Function
End Class
