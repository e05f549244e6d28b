Imports System.IO
Imports FinIntegrateADUserBusiness
Imports FinIntegrateADUserControl
Imports Xunit

' The tests share the program folder's files and answer message boxes, and WinForms drawing under
' Mono is not safe from two test threads at once, so none run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The business library called as 002's screens call it, on the files of the program folder
''' (Application.StartupPath, here the test output) and on a temp copy of the sample FinIntegrate
''' database; directory users come from the slapd stand-in on 127.0.0.1 (example.local).
''' </summary>
Public Class BusinessTests
    Implements IDisposable

    Private Shared ReadOnly psLic As String = Application.StartupPath & "\FinIntegrateADUser_Securities.lic"
    Private ReadOnly psDefault As String = Application.StartupPath & "/FinIntegrateADUserDefault.xml"
    Private ReadOnly psDbFolder As String = Path.Combine(Path.GetTempPath(), "biztests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly ep As New ErrorProvider
    ' The user screen's controls; the combo binds data, so they sit on a shown form (UserScreen).
    Private ReadOnly frm As New Form
    Private ReadOnly dgv As New FinIntegrateADUser_DataGridView_Ext
    Private ReadOnly txtId As New TextBox, txtName As New TextBox
    Private ReadOnly cmbGroup As New ComboBox
    Private ReadOnly cboFile As New FinIntegrateADUser_LookUp
    Private blnClose As Boolean

    ''' <summary>
    ''' Each test starts from the shipped licence (admin / admin), no settings file and a fresh
    ''' copy of the sample database.
    ''' </summary>
    Public Sub New()
        WriteLic("admin")
        File.Delete(psDefault)
        Directory.CreateDirectory(psDbFolder)
        Dim dSearch As New DirectoryInfo(Application.StartupPath)
        Do Until File.Exists(Path.Combine(dSearch.FullName, "stubs", "FinIntegrate", "FinIntegrate.xml"))
            dSearch = dSearch.Parent
        Loop
        File.Copy(Path.Combine(dSearch.FullName, "stubs", "FinIntegrate", "FinIntegrate.xml"), Path.Combine(psDbFolder, "FinIntegrate.xml"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        ep.Dispose()
        Directory.Delete(psDbFolder, True)
    End Sub

#Region "Helpers"
    Friend Shared Sub WriteLic(ByVal sPassword As String)
        Dim ds As New DataSet
        ds.Tables.Add("Company").Columns.Add("CompanyName")
        ds.Tables("Company").Rows.Add("")
        With ds.Tables.Add("User")
            .Columns.Add("UserId") : .Columns.Add("UserName") : .Columns.Add("Password")
            .Rows.Add("admin", "Administrator", sPassword)
        End With
        ds.WriteXml(psLic, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Runs act while answering the next message box with sButton; the answer keeps its text.</summary>
    Friend Shared Function Box(ByVal sButton As String, ByVal act As Action) As MessageBoxAnswer
        Dim answer As New MessageBoxAnswer(sButton)
        Using answer
            act()
        End Using
        Return answer
    End Function

    ''' <summary>Runs act and fails, with the box's text, if it showed a message box.</summary>
    Friend Shared Sub Quiet(ByVal act As Action)
        Assert.Null(Box("OK", act).Text)
    End Sub

    Private Sub Refused(ByVal blnResult As Boolean, ByVal ctl As Control)
        Assert.False(blnResult)
        Assert.NotEmpty(ep.GetError(ctl))
    End Sub

    Private Shared Function IPBoxes(ParamArray sParts() As String) As FinIntegrateADUser_IPNumberBox()
        Return Array.ConvertAll(sParts, Function(s) New FinIntegrateADUser_IPNumberBox With {.Text = s})
    End Function

    ''' <summary>The ADUser rows of the database on disk, "login|name|group|code", ";" between rows.</summary>
    Private Function Users() As String
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(psDbFolder, "FinIntegrate.xml"))
        Return String.Join(";", ds.Tables("ADUser").Rows.Cast(Of DataRow).Select(Function(dr) String.Join("|", dr.ItemArray)))
    End Function

    ''' <summary>
    ''' Settings written as the login, FinIntegrate and Active Directory screens write them, then
    ''' the user screen loaded as S_FinIntegrateUser loads it.
    ''' </summary>
    Private Function UserScreen() As clsFinIntegrateUser
        Dim ip = IPBoxes("127", "0", "0", "1")
        Dim cls As New clsFinIntegrateUser
        frm.Controls.AddRange(New Control() {dgv, txtId, txtName, cmbGroup, cboFile})
        frm.Show()
        blnClose = True
        Quiet(Sub()
                  Call New clsLogin().gf_IntializeForm(psDefault)
                  Assert.True(New clsFinIntegrate().gf_SaveRecord(ep, New TextBox With {.Text = psDbFolder}))
                  Assert.True(New clsActiveDirectory().gf_SaveRecord(ip(0), ip(1), ip(2), ip(3), New TextBox With {.Text = "example.local"}))
                  cls.gf_IntializeForm(dgv, txtId, cmbGroup, cboFile, blnClose, False)
              End Sub)
        Assert.False(blnClose)
        Return cls
    End Function
#End Region

#Region "Jobs"
    <Fact>
    Public Sub LoginTakesTheRightPasswordAndRefusesAWrongOne()
        Dim cls As New clsLogin, blnOk As Boolean
        Dim txtUser As New TextBox With {.Text = "admin"}, txtPassword As New TextBox With {.Text = "admin"}
        Quiet(Sub()
                  cls.gf_IntializeForm(psDefault)
                  blnOk = cls.gf_RetrieveRecord(txtUser, txtPassword)
              End Sub)
        Assert.True(blnOk)
        Dim ds As New DataSet
        ds.ReadXml(psDefault)
        Assert.Equal(1, ds.Tables("FinIntegrate").Rows.Count)
        Assert.Equal(1, ds.Tables("ActiveDirectory").Rows.Count)

        txtPassword.Text = "Admin"
        Dim answer = Box("OK", Sub() blnOk = cls.gf_RetrieveRecord(txtUser, txtPassword))
        Assert.False(blnOk)
        Assert.Equal("The password is not correct.", answer.Text)
    End Sub

    <Fact>
    Public Sub CompanyNameIsSavedAndReloaded()
        Dim cls As New clsSCompany
        Dim txtCompany As New TextBox With {.Text = "Acme Trading"}, txtReload As New TextBox
        Quiet(Sub()
                  Assert.True(cls.gf_Validate(ep, txtCompany))
                  Assert.True(cls.gf_SaveRecord(psLic, txtCompany))
                  Call New clsSCompany().gf_IntializeForm(psLic, txtReload)
              End Sub)
        Assert.Equal("Acme Trading", txtReload.Text)
    End Sub

    <Fact>
    Public Sub AdminPasswordIsChangedAfterTheOldOneIsGiven()
        Dim cls As New clsUser
        Dim txtUserId As New TextBox, txtUserName As New TextBox, txtOld As New TextBox With {.Text = "wrong"}
        Dim txtNew As New TextBox With {.Text = "s3cret"}, txtConfirm As New TextBox With {.Text = "s3cret"}
        Quiet(Sub()
                  cls.gf_IntializeForm(psLic, txtUserId, txtUserName)
                  Refused(cls.gf_Validate(ep, txtOld, txtNew, txtConfirm), txtOld)
                  txtOld.Text = "admin"
                  Assert.True(cls.gf_Validate(ep, txtOld, txtNew, txtConfirm))
                  Assert.True(cls.gf_SaveRecord(txtNew, psLic))
                  Assert.True(New clsLogin().gf_RetrieveRecord(txtUserId, txtNew))
              End Sub)
        Assert.Equal("admin", txtUserId.Text)
        Assert.Equal("Administrator", txtUserName.Text)
    End Sub

    <Fact>
    Public Sub ResetIsRefusedByTheKeyCheckAndBehindItSetsAdminBack()
        WriteLic("forgotten")
        Dim cls As New clsResetPassword, blnOk As Boolean = True
        Dim txtKey As New TextBox With {.Text = "KEY-12345"}, txtCode As New TextBox With {.Text = "Ab3dEf9h"}
        Dim answer = Box("OK", Sub() blnOk = cls.gf_Validate(ep, txtKey, txtCode))
        Assert.False(blnOk)
        Assert.Equal("This password reset key is not valid for the password reset code.", answer.Text)

        Quiet(Sub()
                  Assert.True(cls.gf_SaveRecord("admin"))
                  Assert.True(New clsLogin().gf_RetrieveRecord(New TextBox With {.Text = "admin"}, New TextBox With {.Text = "admin"}))
              End Sub)
    End Sub

    <Fact>
    Public Sub FinIntegrateLocationIsValidatedSavedAndReloaded()
        Dim cls As New clsFinIntegrate
        Dim txtLocation As New TextBox With {.Text = Directory.CreateDirectory(Path.Combine(psDbFolder, "empty")).FullName}
        Dim txtReload As New TextBox
        Quiet(Sub()
                  Call New clsLogin().gf_IntializeForm(psDefault)
                  Refused(cls.gf_Validate(ep, txtLocation), txtLocation)
                  txtLocation.Text = psDbFolder
                  Assert.True(cls.gf_Validate(ep, txtLocation))
                  Assert.True(cls.gf_SaveRecord(ep, txtLocation))
                  Call New clsFinIntegrate().gf_IntializeForm(txtReload)
              End Sub)
        Assert.Equal(psDbFolder, txtReload.Text)
    End Sub

    <Fact>
    Public Sub DirectoryServerIsSavedAndReloaded()
        Dim cls As New clsActiveDirectory
        Dim ip = IPBoxes("127", "0", "0", "1"), txtDomain As New TextBox With {.Text = "example.local"}
        Dim reload = IPBoxes("", "", "", ""), txtDomainReload As New TextBox
        ' Without a settings file the screen is told to close.
        Dim answer = Box("OK", Sub() cls.gf_IntializeForm(reload(0), reload(1), reload(2), reload(3), txtDomainReload, blnClose))
        Assert.True(blnClose)
        Assert.Equal("The settings file FinIntegrateADUserDefault.xml cannot be read.", answer.Text)

        Quiet(Sub()
                  Call New clsLogin().gf_IntializeForm(psDefault)
                  Assert.True(cls.gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtDomain))
                  Assert.True(cls.gf_SaveRecord(ip(0), ip(1), ip(2), ip(3), txtDomain))
                  Call New clsActiveDirectory().gf_IntializeForm(reload(0), reload(1), reload(2), reload(3), txtDomainReload, blnClose)
              End Sub)
        Assert.False(blnClose)
        Assert.Equal("127.0.0.1", String.Join(".", reload.Select(Function(t) t.Text)))
        Assert.Equal("example.local", txtDomainReload.Text)
    End Sub

    <Fact>
    Public Sub DirectoryUserIsAddedEditedAndDeleted()
        Dim cls = UserScreen(), blnOk As Boolean
        txtId.Text = "jsmith" : txtName.Text = "John Smith" : cmbGroup.SelectedValue = "1" : cboFile.Text = "North Branch"
        Quiet(Sub()
                  Assert.True(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False))
                  Assert.True(cls.gf_SaveRecord("", txtId, txtName, cmbGroup, cboFile, 0))
                  cls.gf_IntializeForm(dgv, txtId, cmbGroup, cboFile, blnClose, False)
              End Sub)
        Assert.Equal("jsmith|John Smith|1|GF002", Users())

        ' Edit: loaded from the summary row as the double-click loads it.
        Dim sUserId = CStr(dgv.dgvData.Rows(0).Cells(0).Value), sGroup As String = "", ds As DataSet = Nothing
        Assert.Equal("jsmith", sUserId)
        txtName.Text = "" : cboFile.Text = ""
        Quiet(Sub()
                  cls.gf_IntializeForm(dgv, txtId, cmbGroup, cboFile, blnClose, True)
                  ds = cls.gf_RetrieveRecord(sUserId)
                  cls.gf_RetrieveRecord(sUserId, sGroup, cboFile)
              End Sub)
        Assert.Equal("John Smith", ds.Tables(0).Rows(0)("UserName"))
        Assert.Equal("1", sGroup)
        Assert.Equal("North Branch", cboFile.Text)
        cmbGroup.SelectedValue = sGroup : txtName.Text = "John A. Smith"
        Quiet(Sub()
                  Assert.True(cls.gf_Validate(ep, txtId, txtName, cmbGroup, sUserId, cboFile, CInt(sGroup), False))
                  Assert.True(cls.gf_SaveRecord(sUserId, txtId, txtName, cmbGroup, cboFile, CInt(sGroup)))
              End Sub)
        Assert.Equal("jsmith|John A. Smith|1|GF002", Users())

        ' Delete: a No keeps the user, a Yes lets the delete go on.
        Assert.Equal(1, Box("No", Sub() blnOk = cls.gf_Validate(ep, txtId, txtName, cmbGroup, sUserId, cboFile, 1, True)).Count)
        Assert.False(blnOk)
        Assert.Equal("Do you want to delete this user?", Box("Yes", Sub() blnOk = cls.gf_Validate(ep, txtId, txtName, cmbGroup, sUserId, cboFile, 1, True)).Text)
        Assert.True(blnOk)
        Quiet(Sub() Assert.True(cls.gf_DeleteRecord(sUserId)))
        Assert.Equal("", Users())
    End Sub

    <Fact>
    Public Sub LoginUnknownToTheDirectoryIsRefused()
        Dim cls = UserScreen()
        txtId.Text = "nobody" : txtName.Text = "No Body" : cmbGroup.SelectedValue = "2"
        Quiet(Sub() Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False), txtId))
    End Sub
#End Region

#Region "Rules"
    <Fact>
    Public Sub IPPartOver255IsFlagged()
        Dim ip = IPBoxes("10", "0", "256", "1"), txtDomain As New TextBox With {.Text = "example.local"}
        Refused(New clsActiveDirectory().gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtDomain), ip(2))
        Assert.Empty(ep.GetError(ip(0)))
        ip(2).Text = "255"
        Assert.True(New clsActiveDirectory().gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtDomain))
    End Sub

    <Fact>
    Public Sub BlankRequiredFieldsAreFlagged()
        Dim ip = IPBoxes("127", "0", "0", "1"), txtBlank As New TextBox
        Refused(New clsSCompany().gf_Validate(ep, txtBlank), txtBlank)
        Refused(New clsFinIntegrate().gf_Validate(ep, txtBlank), txtBlank)
        Refused(New clsActiveDirectory().gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtBlank), txtBlank)
        Refused(New clsResetPassword().gf_Validate(ep, txtBlank, New TextBox With {.Text = "Ab3dEf9h"}), txtBlank)
        Dim clsUser As New clsUser, txtOld As New TextBox With {.Text = "admin"}
        Quiet(Sub() clsUser.gf_IntializeForm(psLic, New TextBox, New TextBox))
        Refused(clsUser.gf_Validate(ep, txtOld, txtBlank, New TextBox), txtBlank)

        ' The user screen: login, then name, then group; a delete needs a loaded user.
        Dim cls = UserScreen()
        Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False), txtId)
        txtId.Text = "jsmith"
        Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False), txtName)
        txtName.Text = "John Smith"
        Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False), cmbGroup)
        Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, True), txtId)
        Assert.Equal("", Users())
    End Sub

    <Fact>
    Public Sub ConfirmationDifferentFromTheNewPasswordIsFlagged()
        Dim cls As New clsUser, txtNew As New TextBox With {.Text = "s3cret"}, txtConfirm As New TextBox With {.Text = "s3creT"}
        Quiet(Sub()
                  cls.gf_IntializeForm(psLic, New TextBox, New TextBox)
                  Refused(cls.gf_Validate(ep, New TextBox With {.Text = "admin"}, txtNew, txtConfirm), txtConfirm)
              End Sub)
        Assert.Empty(ep.GetError(txtNew))
    End Sub

    <Fact>
    Public Sub LoginAlreadySetUpIsRefused()
        ' akumar is in the directory, so only the database can refuse it.
        Dim ds As New DataSet, sDb = Path.Combine(psDbFolder, "FinIntegrate.xml")
        ds.ReadXml(sDb)
        ds.Tables("ADUser").Rows.Add("akumar", "Anil Kumar", "2", "")
        ds.WriteXml(sDb, XmlWriteMode.WriteSchema)
        Dim cls = UserScreen()
        txtId.Text = "akumar" : txtName.Text = "Anil Kumar" : cmbGroup.SelectedValue = "2"
        Quiet(Sub() Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False), txtId))
    End Sub

    <Fact>
    Public Sub Group2NeedsNoGroupFile()
        Dim cls = UserScreen()
        txtId.Text = "mlee" : txtName.Text = "Mary Lee" : cmbGroup.SelectedValue = "1"
        Quiet(Sub()
                  Refused(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False), cboFile)
                  cmbGroup.SelectedValue = "2"
                  Assert.True(cls.gf_Validate(ep, txtId, txtName, cmbGroup, "", cboFile, 0, False))
                  Assert.True(cls.gf_SaveRecord("", txtId, txtName, cmbGroup, cboFile, 0))
              End Sub)
        Assert.Equal("mlee|Mary Lee|2|", Users())
    End Sub

    <Fact>
    Public Sub CloseFormAsksOnlyWhenUnsaved()
        For Each c In {("Yes", clsData.Modified.Yes, DialogResult.Yes, False),
                       ("No", clsData.Modified.Modified, DialogResult.No, True),
                       ("Cancel", clsData.Modified.Changed, DialogResult.Cancel, False),
                       ("OK", clsData.Modified.NoChange, DialogResult.No, True)}
            Using f As New Form
                f.Show()
                Dim r As DialogResult
                Dim answer = Box(c.Item1, Sub() r = clsData.gf_CloseForm(f, c.Item2))
                Assert.Equal(c.Item3, r)
                Assert.Equal(c.Item4, f.IsDisposed)
                Assert.Equal(If(c.Item2 = clsData.Modified.NoChange, Nothing, "Do you want to save the changes?"), answer.Text)
            End Using
        Next
    End Sub
#End Region
End Class
