Imports System.IO
Imports Xunit

''' <summary>
''' The patch program's form, shown with its default location unticked, patching a temporary
''' folder through its own location box and Patch button.
''' </summary>
Public Class PatchTests
    Implements IDisposable

    ''' <summary>
    ''' A random name under the temp folder gives each test its own folder. New creates it and
    ''' Dispose removes it.
    ''' </summary>
    Private ReadOnly psFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' These are the three program files that the patch replaces.
    ''' </summary>
    Private ReadOnly psFiles() As String = {"FinIntegrateADUser.exe", "FinIntegrateADUserControl.dll", "FinIntegrateADUserBusiness.dll"}
    ''' <summary>
    ''' xUnit creates a new instance per Fact, so each test drives a fresh patch form.
    ''' </summary>
    Private ReadOnly frm As New FinIntegrateADUserPatch.FinIntegrateADUserPatch

    Public Sub New()
        Directory.CreateDirectory(psFolder)
        ' The form is shown before any of its controls are driven.
        frm.Show()
        ' Unticked, so the Patch button works on the folder typed into txtLocation instead of the
        ' default location.
        DirectCast(frm.Controls.Find("chkDefault", True)(0), CheckBox).Checked = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        ' The recursive delete also removes the program files and the version file that the test
        ' wrote.
        Directory.Delete(psFolder, True)
    End Sub

    ' Writes the version file the way clsFinintegrateADUserPatch.UpdateVersion does: one
    ' M_Version row, with its schema.
    Private Sub WriteVersion(ByVal sVersion As String, ByVal sPatchVersion As String)
        Using oDs As New DataSet, dtVersion As New DataTable("M_Version")
            dtVersion.Columns.Add("Version", GetType(String))
            dtVersion.Columns.Add("PatchVersion", GetType(String))
            dtVersion.Rows.Add(sVersion, sPatchVersion)
            oDs.Tables.Add(dtVersion)
            ' WriteSchema stores the column types with the row, in the same shape the patch
            ' writes.
            oDs.WriteXml(Path.Combine(psFolder, "FinIntegrateADUser_Infor.lic"), XmlWriteMode.WriteSchema)
        End Using
    End Sub

    ''' <summary>An installed 1.0.0 whose program files differ from the patch's.</summary>
    Private Sub Install()
        For Each sFile As String In psFiles
            ' Writing the text "1.0.0" makes each file differ from the embedded bytes, so a
            ' successful patch can be seen in the file contents.
            File.WriteAllText(Path.Combine(psFolder, sFile), "1.0.0")
        Next
        WriteVersion("1.0.0", "1.0.0")
    End Sub

    ''' <summary>Types the folder into the location box and clicks Patch; every box is answered OK.</summary>
    Private Function Patch() As MessageBoxAnswer
        frm.Controls.Find("txtLocation", True)(0).Text = psFolder
        ' Every box is answered OK. Count reports how many boxes there were, and Text holds the
        ' last one.
        Return BusinessTests.Box("OK", Sub() DirectCast(frm.Controls.Find("btnPatch", True)(0), Button).PerformClick())
    End Function

    Private Function InstalledVersion() As String
        Using oDs As New DataSet
            oDs.ReadXml(Path.Combine(psFolder, "FinIntegrateADUser_Infor.lic"))
            ' Single throws on zero rows or on more than one, so a version file with an extra row
            ' fails here.
            Dim drVersion As DataRow = oDs.Tables("M_Version").Rows.Cast(Of DataRow).Single()
            ' For example, "1.3.0/1.3.0" after a successful patch.
            Return drVersion("Version") & "/" & drVersion("PatchVersion")
        End Using
    End Function

    <Fact>
    Public Sub PatchWritesTheEmbeddedFilesAndTheNewVersion()
        Install()
        Dim answer = Patch()
        ' Exactly one box appears: the success message.
        Assert.Equal(1, answer.Count)
        Assert.Equal("The patch completed successfully.", answer.Text)

        ' The expected bytes come from the patch assembly's own resources, named by file name
        ' without extension, so FinIntegrateADUser.exe is compared with the resource
        ' FinIntegrateADUser.
        Dim rmPatch As New System.Resources.ResourceManager("FinIntegrateADUserPatch.Resources", GetType(FinIntegrateADUserPatch.FinIntegrateADUserPatch).Assembly)
        For Each sFile As String In psFiles
            Assert.Equal(DirectCast(rmPatch.GetObject(Path.GetFileNameWithoutExtension(sFile)), Byte()), File.ReadAllBytes(Path.Combine(psFolder, sFile)))
        Next
        Assert.Equal("1.3.0/1.3.0", InstalledVersion())
    End Sub

    <Fact>
    Public Sub PatchRefusesAFolderWithoutTheProgramOrItsVersionFileANewerVersionAndAMixedOne()
        ' The folder is still empty here, so it is refused before any version is read.
        Assert.Equal("FinIntegrate AD User is not installed in this folder.", Patch().Text)
        Install()
        ' The program files are present but the version file is gone.
        File.Delete(Path.Combine(psFolder, "FinIntegrateADUser_Infor.lic"))
        Assert.Equal("The installed version cannot be patched by this patch. Please install the previous version first.", Patch().Text)
        ' 1.4.0 is above the 1.3.0 that the patch installs.
        WriteVersion("1.4.0", "1.4.0")
        Assert.Equal("A newer version is already installed.", Patch().Text)
        ' After a newer version, the same form must not still take a mixed one for newer.
        WriteVersion("1.4.0", "1.0.0")
        ' A version of 1.4.0 with a patch version of 1.0.0 is refused as unpatchable, not as
        ' newer, even though the same form has just seen the 1.4.0 case.
        Assert.Equal("The installed version cannot be patched by this patch. Please install the previous version first.", Patch().Text)
        ' The program file still holds "1.0.0", so none of the refusals wrote any program files.
        Assert.Equal("1.0.0", File.ReadAllText(Path.Combine(psFolder, "FinIntegrateADUser.exe")))
    End Sub

    <Fact>
    Public Sub FailedPatchClosesTheSplashAndKeepsTheOldVersion()
        Install()
        File.Delete(Path.Combine(psFolder, "FinIntegrateADUserBusiness.dll"))
        ' A directory standing where the DLL should be makes writing that file fail partway
        ' through the patch.
        Directory.CreateDirectory(Path.Combine(psFolder, "FinIntegrateADUserBusiness.dll"))
        Dim answer = Patch()
        ' Two boxes were answered, and the last of them reports the failure.
        Assert.Equal(2, answer.Count)
        Assert.Equal("The patch failed.", answer.Text)
        ' After the failure, no open form is named Animated.
        Assert.DoesNotContain("Animated", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
        ' The version file is left as Install wrote it.
        Assert.Equal("1.0.0/1.0.0", InstalledVersion())
    End Sub
End Class
