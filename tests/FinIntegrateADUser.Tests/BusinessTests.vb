Imports System.IO
Imports FinIntegrateADUserBusiness
Imports FinIntegrateADUserControl
Imports Xunit

' The tests share the program folder's files and answer message boxes, and WinForms drawing under
' Mono is not safe from two test threads at once, so none run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The business library's rules, called as 002's screens call them, on the files of the program
''' folder (Application.StartupPath, here the test output).
''' </summary>
Public Class BusinessTests
    Implements IDisposable

    ''' <summary>
    ''' Shared so that ProgramTests reads and resets the same licence file. Every test that changes
    ''' the file starts again from the copy that ShippedLic writes.
    ''' </summary>
    Friend Shared ReadOnly psLic As String = Application.StartupPath & "\FinIntegrateADUser_Securities.lic"
    ''' <summary>
    ''' xUnit builds a new BusinessTests for each Fact, so every test has its own ErrorProvider and
    ''' no error mark carries over into another test. Dispose releases it.
    ''' </summary>
    Private ReadOnly ep As New ErrorProvider

    ''' <summary>Each test starts from a copy of the shipped licence (admin / admin).</summary>
    Public Sub New()
        ' This runs before every Fact. A password that one test changes is therefore overwritten
        ' before the next test reads the licence.
        ShippedLic()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ep.Dispose()
    End Sub

#Region "Helpers"
    ''' <summary>A file of this repository, found above the test output.</summary>
    Friend Shared Function Repo(ParamArray sParts() As String) As String
        ' Climbs one parent folder at a time from the test output until the joined relative path
        ' exists as a file. If no ancestor holds it, Parent becomes Nothing and the loop throws.
        Dim dSearch As New DirectoryInfo(Application.StartupPath)
        Do Until File.Exists(Path.Combine(dSearch.FullName, Path.Combine(sParts)))
            dSearch = dSearch.Parent
        Loop
        Return Path.Combine(dSearch.FullName, Path.Combine(sParts))
    End Function

    Friend Shared Sub ShippedLic()
        ' Overwrite is True, so the copy replaces whatever an earlier test left behind.
        File.Copy(Repo("002_FinIntegrateADUser", "src", "FinIntegrateADUser_Securities.lic"), psLic, True)
    End Sub

    ''' <summary>Runs act while answering the next message box with sButton; the answer keeps its text.</summary>
    Friend Shared Function Box(ByVal sButton As String, ByVal act As Action) As MessageBoxAnswer
        ' The answerer's timer starts in its constructor, so it is already polling when act shows
        ' a box. Using stops it as soon as act returns, and the object is still returned so the
        ' caller can read Text and Count.
        Dim answer As New MessageBoxAnswer(sButton)
        Using answer
            act()
        End Using
        Return answer
    End Function

    ''' <summary>Runs act and fails, with the box's text, if it showed a message box.</summary>
    Friend Shared Sub Quiet(ByVal act As Action)
        ' Text stays Nothing unless a box was seen, so a null Text proves that act showed none. If
        ' a box did appear, it is still closed with OK so the test cannot hang.
        Assert.Null(Box("OK", act).Text)
    End Sub

    Private Sub Refused(ByVal blnResult As Boolean, ByVal ctl As Control)
        ' A refusal must do two things: return False and leave a non-empty error mark on the
        ' control that the test expects.
        Assert.False(blnResult)
        Assert.NotEmpty(ep.GetError(ctl))
    End Sub

    Private Shared Function IPBoxes(ParamArray sParts() As String) As FinIntegrateADUser_IPNumberBox()
        ' Each part becomes its own IP box, in order, so ip(0) to ip(3) are the four octets.
        Return Array.ConvertAll(sParts, Function(s) New FinIntegrateADUser_IPNumberBox With {.Text = s})
    End Function
#End Region

    <Fact>
    Public Sub ResetIsRefusedByTheKeyCheckAndBehindItSetsAdminBack()
        Dim ds As New DataSet
        ds.ReadXml(psLic)
        ' Row 0 of the User table holds the admin password. Changing it means the later login with
        ' "admin" can only succeed if the reset really restored it.
        ds.Tables("User").Rows(0)("Password") = "forgotten"
        ' WriteSchema keeps the column definitions, so the program reads the table back with the
        ' same shape.
        ds.WriteXml(psLic, XmlWriteMode.WriteSchema)
        Dim cls As New clsResetPassword, blnOk As Boolean = True
        Dim txtKey As New TextBox With {.Text = "KEY-12345"}, txtCode As New TextBox With {.Text = "Ab3dEf9h"}
        ' clsResetKey.gf_CheckKey returns False for every key, so gf_Validate shows the mismatch
        ' box and returns False. blnOk starts as True, so the False can only come from this call.
        Dim answer = Box("OK", Sub() blnOk = cls.gf_Validate(ep, txtKey, txtCode))
        Assert.False(blnOk)
        Assert.Equal("This password reset key is not valid for the password reset code.", answer.Text)

        Quiet(Sub()
                  ' gf_SaveRecord is called directly, past the refused check, to show that saving
                  ' puts "admin" back so that admin/admin logs in again. Both calls must run
                  ' without a box.
                  Assert.True(cls.gf_SaveRecord("admin"))
                  Assert.True(New clsLogin().gf_RetrieveRecord(New TextBox With {.Text = "admin"}, New TextBox With {.Text = "admin"}))
              End Sub)
    End Sub

#Region "Rules"
    <Fact>
    Public Sub IPPartOver255IsFlagged()
        ' 256 is one past the largest octet, and only the third part holds it.
        Dim ip = IPBoxes("10", "0", "256", "1"), txtDomain As New TextBox With {.Text = "example.local"}
        Refused(New clsActiveDirectory().gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtDomain), ip(2))
        ' Only the out-of-range part is marked. The first octet, 10, gets no error.
        Assert.Empty(ep.GetError(ip(0)))
        ' 255 is the top of the accepted range, so the same boxes now pass.
        ip(2).Text = "255"
        Assert.True(New clsActiveDirectory().gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtDomain))
    End Sub

    <Fact>
    Public Sub BlankRequiredFieldsAreFlagged()
        ' A valid address, so in the Active Directory check only the blank domain box can cause
        ' the refusal.
        Dim ip = IPBoxes("127", "0", "0", "1"), txtBlank As New TextBox
        Refused(New clsSCompany().gf_Validate(ep, txtBlank), txtBlank)
        Refused(New clsFinIntegrate().gf_Validate(ep, txtBlank), txtBlank)
        Refused(New clsActiveDirectory().gf_Validate(ep, ip(0), ip(1), ip(2), ip(3), txtBlank), txtBlank)
        Refused(New clsResetPassword().gf_Validate(ep, txtBlank, New TextBox With {.Text = "Ab3dEf9h"}), txtBlank)
        Dim clsUser As New clsUser, txtOld As New TextBox With {.Text = "admin"}
        ' The user rules compare against the stored password, so the form is loaded from the
        ' licence first, without showing any box.
        Quiet(Sub() clsUser.gf_IntializeForm(psLic, New TextBox, New TextBox))
        ' The old password "admin" is correct, so the refusal comes from the blank new password.
        Refused(clsUser.gf_Validate(ep, txtOld, txtBlank, New TextBox), txtBlank)
    End Sub

    <Fact>
    Public Sub WrongOldPasswordOrDifferentConfirmationIsFlagged()
        ' The confirmation differs only in the case of its last letter, so the match must be case
        ' sensitive for this to be refused.
        Dim cls As New clsUser, txtNew As New TextBox With {.Text = "s3cret"}, txtConfirm As New TextBox With {.Text = "s3creT"}
        Dim txtOld As New TextBox With {.Text = "wrong"}
        Quiet(Sub()
                  cls.gf_IntializeForm(psLic, New TextBox, New TextBox)
                  ' With the old password wrong, the mark goes on the old-password box even though
                  ' the new password and its confirmation match.
                  Refused(cls.gf_Validate(ep, txtOld, txtNew, txtNew), txtOld)
                  Refused(cls.gf_Validate(ep, New TextBox With {.Text = "admin"}, txtNew, txtConfirm), txtConfirm)
              End Sub)
        ' Neither refusal marks the new-password box itself.
        Assert.Empty(ep.GetError(txtNew))
    End Sub

    <Fact>
    Public Sub CloseFormAsksOnlyWhenUnsaved()
        ' Each tuple holds the button clicked, the modified state, the expected result and whether
        ' the form should end up disposed. Yes returns Yes and leaves the form open for the caller
        ' to save, No discards the changes and closes, Cancel keeps the form, and NoChange closes
        ' without asking.
        For Each c In {("Yes", clsData.Modified.Yes, DialogResult.Yes, False),
                       ("No", clsData.Modified.Modified, DialogResult.No, True),
                       ("Cancel", clsData.Modified.Changed, DialogResult.Cancel, False),
                       ("OK", clsData.Modified.NoChange, DialogResult.No, True)}
            Using f As New Form
                ' The form is shown so that closing it can dispose it, which IsDisposed then
                ' checks.
                f.Show()
                Dim r As DialogResult
                ' Box answers only if a box appears. With NoChange none appears and Text stays
                ' Nothing.
                Dim answer = Box(c.Item1, Sub() r = clsData.gf_CloseForm(f, c.Item2))
                Assert.Equal(c.Item3, r)
                Assert.Equal(c.Item4, f.IsDisposed)
                ' Every state except NoChange must ask the same question.
                Assert.Equal(If(c.Item2 = clsData.Modified.NoChange, Nothing, "Do you want to save the changes?"), answer.Text)
            End Using
        Next

        ' The one-argument form, asked when leaving the Details tab, only asks Yes/No.
        Dim rTab As DialogResult
        ' Changed asks the question, and the Yes answer is returned as the result.
        Assert.Equal("Do you want to save the changes?", Box("Yes", Sub() rTab = clsData.gf_CloseForm(clsData.Modified.Changed)).Text)
        Assert.Equal(DialogResult.Yes, rTab)
        ' NoChange asks nothing and returns No.
        Assert.Null(Box("Yes", Sub() rTab = clsData.gf_CloseForm(clsData.Modified.NoChange)).Text)
        Assert.Equal(DialogResult.No, rTab)
    End Sub
#End Region
End Class
