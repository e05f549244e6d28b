Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' The program as it joins itself: its main window shows the login on load, the login opens the
''' menu, the menu's buttons list the screens, and a click on a screen opens it through ShowForm;
''' each screen's job is then done on its own controls and ToolStrip buttons.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' This is the settings file that the login box writes on load. New deletes it, so each test
    ''' sees a freshly written copy.
    ''' </summary>
    Private ReadOnly psDefault As String = Application.StartupPath & "/FinIntegrateADUserDefault.xml"
    ''' <summary>
    ''' A unique folder per test holds a copy of the sample database, which WriteDefault can point
    ''' the program at.
    ''' </summary>
    Private ReadOnly psDbFolder As String = Path.Combine(Path.GetTempPath(), "dbtests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly mdi As Form
    Private ReadOnly frmLogin As Form

    ''' <summary>
    ''' Shows the program's own main window (its default instance, as My.Application does).
    ''' </summary>
    Public Sub New()
        ' Every test starts from the admin/admin licence.
        BusinessTests.ShippedLic()
        File.Delete(psDefault)
        Directory.CreateDirectory(psDbFolder)
        ' The database copy goes into the per-test folder, so saves never touch the repository's
        ' file.
        File.Copy(BusinessTests.Repo("stubs", "FinIntegrate", "FinIntegrate.xml"), Path.Combine(psDbFolder, "FinIntegrate.xml"))
        ' The program's default form instances sit behind the non-public static Forms property of
        ' the generated My.MyProject type. Reading mdiForm there gives the same instance that the
        ' program's own code uses.
        Dim tMyProject As Type = GetType(FinIntegrateADUser.clsMain).Assembly.GetType("FinIntegrateADUser.My.MyProject")
        Dim oForms As Object = tMyProject.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        mdi = DirectCast(oForms.GetType().GetProperty("mdiForm").GetValue(oForms), Form)
        mdi.Show()
        ' DoEvents lets the main window's Load handler show the login box before the test looks
        ' for it.
        Application.DoEvents()
        ' OpenForms is indexed by form Name.
        frmLogin = Application.OpenForms("S_Login")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A screen left with unsaved changes may ask on the way out; No leaves them.
        If Not mdi.IsDisposed Then BusinessTests.Box("No", Sub() mdi.Close())
        ' The login box outlives the window it was hidden in; the next test's window needs a new one.
        frmLogin.Dispose()
        ' DoEvents processes the close and dispose messages before the database folder is deleted.
        Application.DoEvents()
        Directory.Delete(psDbFolder, True)
    End Sub

    Private Shared Function Ctl(ByVal parent As Control, ByVal sName As String) As Control
        ' Find searches all descendants. Index 0 throws if no control has that name.
        Return parent.Controls.Find(sName, True)(0)
    End Function

    Private Function LogIn(ByVal sPassword As String) As MessageBoxAnswer
        Ctl(frmLogin, "txtPassword").Text = sPassword
        ' OK answers whatever box the login shows, such as the wrong-password message.
        Return BusinessTests.Box("OK", Sub() DirectCast(Ctl(frmLogin, "btnLogin"), Button).PerformClick())
    End Function

    ''' <summary>
    ''' Clicks the menu button of that tab and then the one screen it lists; returns the list.
    ''' </summary>
    Private Function OpenScreen(ByVal iTab As Integer, ByVal sButton As String) As ListView
        ' The menu is the MDI child named M_Menu. Single fails if there is none or more than one.
        Dim tab As TabControl = DirectCast(Ctl(mdi.MdiChildren.Single(Function(f) f.Name = "M_Menu"), "TabMenu"), TabControl)
        ' The tab is selected first, as a user would, before its button is clicked.
        tab.SelectedIndex = iTab
        DirectCast(Ctl(tab.TabPages(iTab), sButton), Button).PerformClick()
        ' The button fills the ListView inside the page's Secpanel. Each button tested here lists
        ' exactly one screen.
        Dim lv As ListView = tab.TabPages(iTab).Controls.Find("Secpanel", False)(0).Controls.OfType(Of ListView).Single()
        lv.FocusedItem = lv.Items(0)
        ' The click on the focused first item is what opens that screen.
        ControlTests.Invoke(lv, "OnClick", EventArgs.Empty)
        Return lv
    End Function

    ''' <summary>Opens the screen through the menu and returns it.</summary>
    Private Function Screen(ByVal iTab As Integer, ByVal sButton As String, ByVal sName As String) As Form
        OpenScreen(iTab, sButton)
        ' Not f.IsDisposed keeps an earlier, already closed instance of the same screen from
        ' matching.
        Return mdi.MdiChildren.Single(Function(f) f.Name = sName And Not f.IsDisposed)
    End Function

    ''' <summary>Clicks a button ("Save", "Delete", "Close") of the screen's ToolStrip.</summary>
    Private Shared Sub Press(ByVal frm As Form, ByVal sButton As String)
        ' ToolStrip buttons are named after their text plus "ToolStripButton", for example
        ' SaveToolStripButton.
        DirectCast(Ctl(frm, "ToolStrip"), FinIntegrateADUserControl.ToolStrip).tsForm.Items(sButton & "ToolStripButton").PerformClick()
    End Sub

    ''' <summary>The error mark that the main window's ErrorProvider shows on the control.</summary>
    Private Function ErrorOn(ByVal ctl As Control) As String
        ' The main window's ErrorProvider property is non-public, so it is read by reflection. The
        ' screens put their error marks through it.
        Return DirectCast(mdi.GetType().GetProperty("ErrorProvider", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(mdi), ErrorProvider).GetError(ctl)
    End Function

    ''' <summary>The ADUser rows of the database on disk, "login|name|group|code", ";" between rows.</summary>
    Private Function Users() As String
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(psDbFolder, "FinIntegrate.xml"))
        ' Fields are joined with "|" and rows with ";", so an empty table gives "".
        Return String.Join(";", ds.Tables("ADUser").Rows.Cast(Of DataRow).Select(Function(dr) String.Join("|", dr.ItemArray)))
    End Function

    Private Function ChildNames() As String()
        ' Only children that are still alive and visible count.
        Return mdi.MdiChildren.Where(Function(f) Not f.IsDisposed And f.Visible).Select(Function(f) f.Name).ToArray()
    End Function

    ''' <summary>Sets the values in the settings file that the login box wrote on load.</summary>
    Private Sub WriteDefault(ByVal sLocation As String, Optional ByVal sServer As String = "", Optional ByVal sDomain As String = "")
        Dim ds As New DataSet
        ' The file must already exist, written by the login box on load.
        ds.ReadXml(psDefault)
        ds.Tables("FinIntegrate").Rows(0)("FinIntegrateLocation") = sLocation
        ' ItemArray sets the row's two columns in order: server, then domain.
        ds.Tables("ActiveDirectory").Rows(0).ItemArray = {sServer, sDomain}
        ds.WriteXml(psDefault, XmlWriteMode.WriteSchema)
    End Sub

    <Fact>
    Public Sub StartShowsTheLoginAndTheRightPasswordOpensTheMenu()
        ' The login box is shown on load, with the version label filled in and the settings file
        ' written.
        Assert.True(frmLogin.Visible)
        Assert.Equal("Version 1.3.0", Ctl(frmLogin, "lblVersion").Text)
        Assert.True(File.Exists(psDefault))

        ' A wrong password shows its message, opens no child window and leaves the main menu
        ' disabled.
        Assert.Equal("The password is not correct.", LogIn("wrong").Text)
        Assert.Empty(ChildNames())
        Assert.False(mdi.MainMenuStrip.Enabled)

        ' The right password shows no box, hides the login box and enables the main menu.
        Assert.Null(LogIn("admin").Text)
        Assert.False(frmLogin.Visible)
        Assert.True(mdi.MainMenuStrip.Enabled)
        Assert.Equal({"M_Menu"}, ChildNames())
        Dim tab As TabControl = DirectCast(Ctl(mdi.MdiChildren(0), "TabMenu"), TabControl)
        Assert.Equal({"Setup", "Active Directory", "FinIntegrate"}, tab.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        ' Each tab page's first control holds the menu buttons, listed here by name in page order.
        Dim sButtons = tab.TabPages.Cast(Of TabPage).Select(Function(p) String.Join(",", p.Controls(0).Controls.Cast(Of Control).Select(Function(b) b.Name)))
        Assert.Equal({"btnCompany,btnUser", "btnFinIntegrate,btnActiveDirectory", "btnFinIntegrateUser"}, sButtons)
    End Sub

    <Fact>
    Public Sub MenuOpensTheScreensAndTheDirectoryScreensOnlyWithTheirSettings()
        LogIn("admin")
        Dim lv As ListView = OpenScreen(0, "btnCompany")
        ' The list shows the screen's title in its first column and the form name in its second.
        Assert.Equal("Company Profile Setup", lv.Items(0).Text)
        Assert.Equal("S_Company", lv.Items(0).SubItems(1).Text)
        Assert.Contains("S_Company", ChildNames())

        ' The Active Directory screen is refused until a database location is set. The box
        ' explains why and the screen stays closed.
        Assert.Equal("Please set up the FinIntegrate database location first.", BusinessTests.Box("OK", Sub() OpenScreen(1, "btnActiveDirectory")).Text)
        Assert.DoesNotContain("S_ActiveDirectory", ChildNames())

        ' Any existing folder will do as the location; server and domain are left blank.
        WriteDefault(Path.GetTempPath())
        ' The user screen also needs a server and a domain, so it is still refused.
        Assert.Equal("Please set up the Active Directory server and domain first.", BusinessTests.Box("OK", Sub() OpenScreen(2, "btnFinIntegrateUser")).Text)
        Assert.DoesNotContain("S_FinIntegrateUser", ChildNames())
        ' With the location set, the Active Directory screen now opens without a box.
        BusinessTests.Quiet(Sub() OpenScreen(1, "btnActiveDirectory"))
        Assert.Contains("S_ActiveDirectory", ChildNames())
    End Sub

    <Fact>
    Public Sub ForgotPasswordShowsAnEightCharacterCodeAndCancelEndsTheProgram()
        Dim sCode As String = Nothing
        Using tmr As New Timer With {.Interval = 50}
            ' PerformClick on the login's button only returns once the reset form closes, so the
            ' timer reads the code and presses Cancel while that form is up.
            AddHandler tmr.Tick, Sub()
                                     Dim frm As Form = Application.OpenForms("S_ResetPassword")
                                     If frm Is Nothing Then Exit Sub
                                     tmr.Stop()
                                     sCode = Ctl(frm, "txtResetPasswordCode").Text
                                     DirectCast(Ctl(frm, "btnCancel"), Button).PerformClick()
                                 End Sub
            tmr.Start()
            DirectCast(Ctl(frmLogin, "btnForgotPassword"), Button).PerformClick()
        End Using
        ' The code must be exactly eight letters or digits.
        Assert.Matches("^[A-Za-z0-9]{8}$", sCode)

        ' Cancel on the login box ends the program, which disposes the main window.
        DirectCast(Ctl(frmLogin, "btnCancel"), Button).PerformClick()
        Assert.True(mdi.IsDisposed)
    End Sub

    <Fact>
    Public Sub CompanyProfileIsSavedAndShownAgain()
        LogIn("admin")
        Dim frm As Form = Screen(0, "btnCompany", "S_Company")
        Ctl(frm, "txtCompanyName").Text = "Acme Trading"
        ' A valid save closes the screen without any box.
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        Assert.True(frm.IsDisposed)
        ' The reopened screen reads the name back from storage.
        Assert.Equal("Acme Trading", Ctl(Screen(0, "btnCompany", "S_Company"), "txtCompanyName").Text)
    End Sub

    <Fact>
    Public Sub AdminPasswordIsChangedOnItsScreen()
        LogIn("admin")
        Dim frm As Form = Screen(0, "btnUser", "S_User")
        ' The screen opens with the admin login already filled in.
        Assert.Equal("admin", Ctl(frm, "txtUserID").Text)
        Ctl(frm, "txtOldPassword").Text = "wrong"
        Ctl(frm, "txtPassword").Text = "s3cret"
        Ctl(frm, "txtRePassword").Text = "s3cret"
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        ' With the wrong old password, the save is refused and the mark goes on the old-password
        ' box.
        Assert.NotEmpty(ErrorOn(Ctl(frm, "txtOldPassword")))
        Ctl(frm, "txtOldPassword").Text = "admin"
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        ' The right old password saves and closes the screen.
        Assert.True(frm.IsDisposed)
        Dim ds As New DataSet
        ds.ReadXml(BusinessTests.psLic)
        ' The licence's User row now holds the new password.
        Assert.Equal("s3cret", ds.Tables("User").Rows(0)("Password"))
    End Sub

    <Fact>
    Public Sub FinIntegrateLocationIsValidatedSavedOnCloseAndShownAgain()
        LogIn("admin")
        Dim frm As Form = Screen(1, "btnFinIntegrate", "S_FinIntegrate")
        Dim txtLocation As Control = Ctl(frm, "txtLocation")
        ' An existing but empty folder is refused. The folder holding FinIntegrate.xml is accepted
        ' below.
        txtLocation.Text = Directory.CreateDirectory(Path.Combine(psDbFolder, "empty")).FullName
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        Assert.NotEmpty(ErrorOn(txtLocation))
        ' A refused save leaves the screen open.
        Assert.False(frm.IsDisposed)

        ' Close with the change unsaved asks, and Yes saves it.
        txtLocation.Text = psDbFolder
        ' Closing with an unsaved change asks. Yes saves it and closes the screen.
        Assert.Equal("Do you want to save the changes?", BusinessTests.Box("Yes", Sub() Press(frm, "Close")).Text)
        Assert.True(frm.IsDisposed)
        Assert.Equal(psDbFolder, Ctl(Screen(1, "btnFinIntegrate", "S_FinIntegrate"), "txtLocation").Text)
    End Sub

    <Fact>
    Public Sub ActiveDirectoryServerIsSavedAndShownAgain()
        ' The Active Directory screen only opens once a database location is set.
        WriteDefault(psDbFolder)
        LogIn("admin")
        Dim frm As Form = Screen(1, "btnActiveDirectory", "S_ActiveDirectory")
        Dim sBoxes = {"txtIP1", "txtIP2", "txtIP3", "txtIP4", "txtDomainName"}, sValues = {"127", "0", "0", "1", "example.local"}
        For i As Integer = 0 To 4
            ' The second octet is set to 300, which is out of range; every other box gets a valid
            ' value.
            Ctl(frm, sBoxes(i)).Text = If(i = 1, "300", sValues(i))
        Next
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        Assert.NotEmpty(ErrorOn(Ctl(frm, "txtIP2")))
        ' The refused value stays pending through the repeated close attempts below.
        AsksOnEachCloseUntilSaved(frm)
        Ctl(frm, "txtIP2").Text = "0"
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        Assert.True(frm.IsDisposed)
        frm = Screen(1, "btnActiveDirectory", "S_ActiveDirectory")
        ' After a valid save, all five boxes come back as they were typed.
        Assert.Equal(sValues, sBoxes.Select(Function(sBox) Ctl(frm, sBox).Text))
    End Sub

    ''' <summary>
    ''' With a refused edit pending, Close asks each time: after Cancel, and after Yes whose save is
    ''' refused, the screen stays open with the edit still unsaved.
    ''' </summary>
    Private Shared Sub AsksOnEachCloseUntilSaved(ByVal frm As Form)
        ' Cancel keeps the screen. Yes tries to save, the save is refused, and the screen stays.
        ' The last Cancel shows that the question is still asked.
        For Each sAnswer As String In {"Cancel", "Yes", "Cancel"}
            Assert.Equal("Do you want to save the changes?", BusinessTests.Box(sAnswer, Sub() Press(frm, "Close")).Text)
        Next
        Assert.False(frm.IsDisposed)
    End Sub

    ''' <summary>The user screen, opened with the sample database and the directory stand-in set up.</summary>
    Private Function UserScreen() As Form
        ' The user screen opens only with a server and a domain set, and reads its data from the
        ' per-test database copy.
        WriteDefault(psDbFolder, "127.0.0.1", "example.local")
        LogIn("admin")
        Dim frm As Form = Screen(2, "btnFinIntegrateUser", "S_FinIntegrateUser")
        ' The summary grid's Add label is clicked through its protected OnClick before any details
        ' are filled.
        ControlTests.Invoke(Ctl(frm, "lblAdd"), "OnClick", EventArgs.Empty)
        Return frm
    End Function

    Private Shared Sub FillUser(ByVal frm As Form, ByVal sLogin As String, ByVal sName As String, ByVal sGroup As String, ByVal sGroupFile As String)
        Ctl(frm, "txtUserId").Text = sLogin
        Ctl(frm, "txtUserName").Text = sName
        ' The group is chosen by its value, "1" or "2".
        DirectCast(Ctl(frm, "CmbUserGroup"), ComboBox).SelectedValue = sGroup
        ' The group file is chosen by its display text. The saved row stores its code.
        Ctl(frm, "cboFinIntegrateGroupFile").Text = sGroupFile
    End Sub

    ''' <summary>Back to the summary, as a user clicks its tab, and a double-click on the first row.</summary>
    Private Shared Sub OpenFirstUser(ByVal frm As Form)
        ' Index 0 is the summary tab.
        DirectCast(Ctl(frm, "tabInfomation"), TabControl).SelectedIndex = 0
        Dim dgv As DataGridView = DirectCast(Ctl(frm, "dgvData"), DataGridView)
        dgv.CurrentCell = dgv.Rows(0).Cells(0)
        ' Double-clicking the first row loads that user into the details.
        ControlTests.Invoke(dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
    End Sub

    <Fact>
    Public Sub DirectoryUserIsAddedEditedAndDeleted()
        Dim frm As Form = UserScreen()
        FillUser(frm, "jsmith", "John Smith", "1", "North Branch")
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        ' The row reads login|name|group|code, so North Branch is stored as GF002.
        Assert.Equal("jsmith|John Smith|1|GF002", Users())

        OpenFirstUser(frm)
        ' The login box is disabled for a loaded user, so an edit cannot change the key.
        Assert.False(Ctl(frm, "txtUserId").Enabled)
        Assert.Equal({"jsmith", "John Smith", "1", "North Branch"}, {Ctl(frm, "txtUserId").Text, Ctl(frm, "txtUserName").Text, DirectCast(Ctl(frm, "CmbUserGroup"), ComboBox).SelectedValue, Ctl(frm, "cboFinIntegrateGroupFile").Text})
        Ctl(frm, "txtUserName").Text = "John A. Smith"
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        ' The edit updates the same row; it does not add a second one.
        Assert.Equal("jsmith|John A. Smith|1|GF002", Users())

        OpenFirstUser(frm)
        ' Delete asks first, and Yes removes the row, leaving no users.
        Assert.Equal("Do you want to delete this user?", BusinessTests.Box("Yes", Sub() Press(frm, "Delete")).Text)
        Assert.Equal("", Users())
    End Sub

    <Fact>
    Public Sub UserScreenRefusesBlankFieldsAndLoginsThatAreUnknownWildOrTaken()
        ' akumar is in the directory, so only the database can refuse it.
        Dim ds As New DataSet, sDb = Path.Combine(psDbFolder, "FinIntegrate.xml")
        ds.ReadXml(sDb)
        ' The seeded row goes straight into the database, with group 2 and an empty group file.
        ds.Tables("ADUser").Rows.Add("akumar", "Anil Kumar", "2", "")
        ds.WriteXml(sDb, XmlWriteMode.WriteSchema)
        Dim frm As Form = UserScreen()
        ' Each tuple gives the login, the name, the group and the control that must be marked. The
        ' cases are blank fields in turn, a login the directory does not know, the wildcard logins
        ' jsm* and *, and the login already in the database.
        For Each c In {("", "", "", "txtUserId"), ("mlee", "", "", "txtUserName"), ("mlee", "Mary Lee", "", "CmbUserGroup"),
                       ("nobody", "No Body", "2", "txtUserId"), ("jsm*", "John Smith", "2", "txtUserId"), ("*", "Any", "2", "txtUserId"),
                       ("akumar", "Anil Kumar", "2", "txtUserId")}
            FillUser(frm, c.Item1, c.Item2, c.Item3, "")
            BusinessTests.Quiet(Sub() Press(frm, "Save"))
            Assert.NotEmpty(ErrorOn(Ctl(frm, c.Item4)))
        Next
        ' A delete needs a loaded user.
        BusinessTests.Quiet(Sub() Press(frm, "Delete"))
        ' Delete without a loaded user marks the login box.
        Assert.NotEmpty(ErrorOn(Ctl(frm, "txtUserId")))
        AsksOnEachCloseUntilSaved(frm)
        ' Only the seeded row remains, so none of the refused saves wrote anything.
        Assert.Equal("akumar|Anil Kumar|2|", Users())
    End Sub

    <Fact>
    Public Sub UserGroup2NeedsNoGroupFile()
        Dim frm As Form = UserScreen()
        FillUser(frm, "mlee", "Mary Lee", "1", "")
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        ' Group 1 with no group file is refused.
        Assert.NotEmpty(ErrorOn(Ctl(frm, "cboFinIntegrateGroupFile")))
        FillUser(frm, "mlee", "Mary Lee", "2", "")
        BusinessTests.Quiet(Sub() Press(frm, "Save"))
        ' Group 2 saves with an empty group file code.
        Assert.Equal("mlee|Mary Lee|2|", Users())
    End Sub
End Class
