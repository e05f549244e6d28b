''' <summary>
''' Keeps the folder of the FinIntegrate database as FinIntegrateLocation in the settings file.
''' gf_IntializeForm shows it, gf_Validate checks that the folder holds FinIntegrate.xml, and
''' gf_SaveRecord writes it back, each call rereading the file.
''' </summary>
Public Class clsFinIntegrate
    Public Sub gf_IntializeForm(ByVal txtLocation As TextBox)
        Try
            txtLocation.Text = clsExtended.IsDBStrNull(gf_ReadXml(gsDefaultFile).Tables("FinIntegrate").Rows(0)("FinIntegrateLocation"))
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' The location must be given and must hold the FinIntegrate database, FinIntegrate.xml.
    ''' </summary>
    Public Function gf_Validate(ByVal ep As ErrorProvider, ByVal txtLocation As TextBox) As Boolean
        ep.Clear()
        If txtLocation.Text.Trim = "" Then
            Return gf_SetError(ep, txtLocation, "LocationRequired")
        End If
        ' "\FinIntegrate.xml" is appended to the trimmed folder, so "C:\Fin" is checked as
        ' "C:\Fin\FinIntegrate.xml".
        If Not System.IO.File.Exists(txtLocation.Text.Trim & "\FinIntegrate.xml") Then
            Return gf_SetError(ep, txtLocation, "InvalidFinIntegrateLocation")
        End If
        Return True
    End Function

    Public Function gf_SaveRecord(ByVal ep As ErrorProvider, ByVal txtLocation As TextBox) As Boolean
        Try
            Dim ds As DataSet = gf_ReadXml(gsDefaultFile)
            ' The trimmed text is saved without being checked here, so gf_Validate must pass
            ' first.
            ds.Tables("FinIntegrate").Rows(0)("FinIntegrateLocation") = txtLocation.Text.Trim
            gf_WriteXml(ds, gsDefaultFile)
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
    End Function
End Class
