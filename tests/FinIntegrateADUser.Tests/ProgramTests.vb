Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' The program as it joins itself: its main window shows the login on load, the login opens the
''' menu, the menu's buttons list the screens, and a click on a screen opens it through ShowForm.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    Private ReadOnly psDefault As String = Application.StartupPath & "/FinIntegrateADUserDefault.xml"
    Private ReadOnly mdi As Form
    Private ReadOnly frmLogin As Form

    ''' <summary>
    ''' Shows the program's own main window (its default instance, as My.Application does).
    ''' </summary>
    Public Sub New()
        BusinessTests.WriteLic("admin")
        File.Delete(psDefault)
        Dim tMyProject As Type = GetType(FinIntegrateADUser.clsMain).Assembly.GetType("FinIntegrateADUser.My.MyProject")
        Dim oForms As Object = tMyProject.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        mdi = DirectCast(oForms.GetType().GetProperty("mdiForm").GetValue(oForms), Form)
        mdi.Show()
        Application.DoEvents()
        frmLogin = Application.OpenForms("S_Login")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mdi.IsDisposed Then mdi.Close()
        Application.DoEvents()
    End Sub

    Private Shared Function Ctl(ByVal parent As Control, ByVal sName As String) As Control
        Return parent.Controls.Find(sName, True)(0)
    End Function

    Private Function LogIn(ByVal sPassword As String) As MessageBoxAnswer
        Ctl(frmLogin, "txtPassword").Text = sPassword
        Return BusinessTests.Box("OK", Sub() DirectCast(Ctl(frmLogin, "btnLogin"), Button).PerformClick())
    End Function

    ''' <summary>
    ''' Clicks the menu button of that tab and then the one screen it lists; returns the list.
    ''' </summary>
    Private Function OpenScreen(ByVal iTab As Integer, ByVal sButton As String) As ListView
        Dim tab As TabControl = DirectCast(Ctl(mdi.MdiChildren.Single(Function(f) f.Name = "M_Menu"), "TabMenu"), TabControl)
        tab.SelectedIndex = iTab
        DirectCast(Ctl(tab.TabPages(iTab), sButton), Button).PerformClick()
        Dim lv As ListView = tab.TabPages(iTab).Controls.Find("Secpanel", False)(0).Controls.OfType(Of ListView).Single()
        lv.FocusedItem = lv.Items(0)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lv, New Object() {EventArgs.Empty})
        Return lv
    End Function

    Private Function ChildNames() As String()
        Return mdi.MdiChildren.Where(Function(f) Not f.IsDisposed And f.Visible).Select(Function(f) f.Name).ToArray()
    End Function

    Private Sub WriteDefault(ByVal sLocation As String)
        Dim ds As New DataSet
        ds.Tables.Add("FinIntegrate").Columns.Add("FinIntegrateLocation")
        ds.Tables("FinIntegrate").Rows.Add(sLocation)
        ds.Tables.Add("ActiveDirectory").Columns.Add("ActiveDirectoryServer")
        ds.Tables("ActiveDirectory").Columns.Add("ActiveDirectoryDomain")
        ds.Tables("ActiveDirectory").Rows.Add("", "")
        ds.WriteXml(psDefault, XmlWriteMode.WriteSchema)
    End Sub

    <Fact>
    Public Sub StartShowsTheLoginAndTheRightPasswordOpensTheMenu()
        Assert.True(frmLogin.Visible)
        Assert.Equal("Version 1.3.0", Ctl(frmLogin, "lblVersion").Text)
        Assert.True(File.Exists(psDefault))

        Assert.Equal("The password is not correct.", LogIn("wrong").Text)
        Assert.Empty(ChildNames())
        Assert.False(mdi.MainMenuStrip.Enabled)

        Assert.Null(LogIn("admin").Text)
        Assert.False(frmLogin.Visible)
        Assert.True(mdi.MainMenuStrip.Enabled)
        Assert.Equal({"M_Menu"}, ChildNames())
        Dim tab As TabControl = DirectCast(Ctl(mdi.MdiChildren(0), "TabMenu"), TabControl)
        Assert.Equal({"Setup", "Active Directory", "FinIntegrate"}, tab.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Dim sButtons = tab.TabPages.Cast(Of TabPage).Select(Function(p) String.Join(",", p.Controls(0).Controls.Cast(Of Control).Select(Function(b) b.Name)))
        Assert.Equal({"btnCompany,btnUser", "btnFinIntegrate,btnActiveDirectory", "btnFinIntegrateUser"}, sButtons)
    End Sub

    <Fact>
    Public Sub MenuOpensTheScreensAndTheDirectoryScreensOnlyWithTheirSettings()
        LogIn("admin")
        Dim lv As ListView = OpenScreen(0, "btnCompany")
        Assert.Equal("Company Profile Setup", lv.Items(0).Text)
        Assert.Equal("S_Company", lv.Items(0).SubItems(1).Text)
        Assert.Contains("S_Company", ChildNames())

        Assert.Equal("Please set up the FinIntegrate database location first.", BusinessTests.Box("OK", Sub() OpenScreen(1, "btnActiveDirectory")).Text)
        Assert.DoesNotContain("S_ActiveDirectory", ChildNames())

        WriteDefault(Path.GetTempPath())
        Assert.Equal("Please set up the Active Directory server and domain first.", BusinessTests.Box("OK", Sub() OpenScreen(2, "btnFinIntegrateUser")).Text)
        Assert.DoesNotContain("S_FinIntegrateUser", ChildNames())
        BusinessTests.Quiet(Sub() OpenScreen(1, "btnActiveDirectory"))
        Assert.Contains("S_ActiveDirectory", ChildNames())
    End Sub

    <Fact>
    Public Sub ForgotPasswordShowsAnEightCharacterCodeAndCancelEndsTheProgram()
        Dim sCode As String = Nothing
        Using tmr As New Timer With {.Interval = 50}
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
        Assert.Matches("^[A-Za-z0-9]{8}$", sCode)

        DirectCast(Ctl(frmLogin, "btnCancel"), Button).PerformClick()
        Assert.True(mdi.IsDisposed)
    End Sub
End Class
