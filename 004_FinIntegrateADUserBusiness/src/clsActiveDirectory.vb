''' <summary>
''' Keeps the Active Directory server address and domain in the single row of the ActiveDirectory
''' table in the settings file, moving them to and from five text boxes. gf_IntializeForm splits the
''' saved dotted address into the four boxes. gf_Validate checks those boxes and the domain box.
''' gf_SaveRecord rereads the file, writes both values into the first row and writes the whole set
''' back. The class holds no state, so each call rereads the file. gf_SaveRecord expects gf_Validate
''' to have passed: a part that is not a number makes CInt throw, and the save then reports the
''' error and returns False.
''' </summary>
Public Class clsActiveDirectory
    ''' <summary>
    ''' Fills the four parts of the saved server address and the domain; blnCloseForm is set when
    ''' the settings file can't be read.
    ''' </summary>
    Public Sub gf_IntializeForm(ByVal txtIP1 As TextBox, ByVal txtIP2 As TextBox, ByVal txtIP3 As TextBox, ByVal txtIP4 As TextBox, ByVal txtDomainName As TextBox, ByRef blnCloseForm As Boolean)
        Try
            With gf_ReadXml(gsDefaultFile).Tables("ActiveDirectory").Rows(0)
                ' An empty saved address, as a freshly created settings file holds, splits into
                ' one part, so the four boxes keep their text.
                Dim sParts() As String = clsExtended.IsDBStrNull(.Item("ActiveDirectoryServer")).Split("."c)
                If sParts.Length = 4 Then
                    txtIP1.Text = sParts(0)
                    txtIP2.Text = sParts(1)
                    txtIP3.Text = sParts(2)
                    txtIP4.Text = sParts(3)
                End If
                txtDomainName.Text = clsExtended.IsDBStrNull(.Item("ActiveDirectoryDomain"))
            End With
            blnCloseForm = False
        Catch ex As Exception
            gclsError.gf_ErrorHandler("InvalidSetupFile", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            blnCloseForm = True
        End Try
    End Sub

    ''' <summary>
    ''' Each part of the address must be a number from 0 to 255, and the domain must be given.
    ''' </summary>
    Public Function gf_Validate(ByVal ep As ErrorProvider, ByVal txtIP1 As TextBox, ByVal txtIP2 As TextBox, ByVal txtIP3 As TextBox, ByVal txtIP4 As TextBox, ByVal txtDomainName As TextBox) As Boolean
        ep.Clear()
        For Each txtIP As TextBox In New TextBox() {txtIP1, txtIP2, txtIP3, txtIP4}
            Dim iPart As Integer
            ' Each part is trimmed before parsing, so " 7 " passes and "256" fails; checking stops
            ' at the first bad box, so only one error shows.
            If Not Integer.TryParse(txtIP.Text.Trim, iPart) OrElse iPart < 0 OrElse iPart > 255 Then
                Return gf_SetError(ep, txtIP, "InvalidIPAddress")
            End If
        Next
        If txtDomainName.Text.Trim = "" Then
            Return gf_SetError(ep, txtDomainName, "DomainRequired")
        End If
        Return True
    End Function

    Public Function gf_SaveRecord(ByVal txtIP1 As TextBox, ByVal txtIP2 As TextBox, ByVal txtIP3 As TextBox, ByVal txtIP4 As TextBox, ByVal txtDomainName As TextBox) As Boolean
        Try
            Dim ds As DataSet = gf_ReadXml(gsDefaultFile)
            With ds.Tables("ActiveDirectory").Rows(0)
                ' The CInt round trip normalizes each part, so "010" is stored as "10".
                .Item("ActiveDirectoryServer") = String.Join(".", New String() {CInt(txtIP1.Text), CInt(txtIP2.Text), CInt(txtIP3.Text), CInt(txtIP4.Text)})
                .Item("ActiveDirectoryDomain") = txtDomainName.Text.Trim
            End With
            gf_WriteXml(ds, gsDefaultFile)
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
            Return False
        End Try
    End Function
End Class
