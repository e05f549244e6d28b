Module globalModule
    ' Messages of the business classes, looked up in this library's own Resources.
    Friend gclsError As New clsError

    ' The program's files, in its startup folder.
    Friend ReadOnly Property gsDefaultFile() As String
        Get
            Return Application.StartupPath & "/FinIntegrateADUserDefault.xml"
        End Get
    End Property

    Friend ReadOnly Property gsSecuritiesFile() As String
        Get
            Return Application.StartupPath & "\FinIntegrateADUser_Securities.lic"
        End Get
    End Property

    ''' <summary>
    ''' Reads a DataSet XML file with its schema.
    ''' </summary>
    Friend Function gf_ReadXml(ByVal sPath As String) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(sPath)
        Return ds
    End Function

    ''' <summary>
    ''' Writes the whole set back with its schema, so an empty table survives the next read.
    ''' </summary>
    Friend Sub gf_WriteXml(ByVal ds As DataSet, ByVal sPath As String)
        ds.WriteXml(sPath, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' The row of this user id in the User table of the licence file, or Nothing.
    ''' </summary>
    Friend Function gf_UserRow(ByVal ds As DataSet, ByVal sUserId As String) As DataRow
        For Each dr As DataRow In ds.Tables("User").Rows
            If clsExtended.IsDBStrNull(dr("UserId")) = sUserId Then Return dr
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Marks ctl with the message of key on the provider, and returns False for the caller.
    ''' </summary>
    Friend Function gf_SetError(ByVal ep As ErrorProvider, ByVal ctl As Control, ByVal sKey As String) As Boolean
        ep.SetError(ctl, clsError.resourcesError.GetString(sKey))
        Return False
    End Function
End Module
