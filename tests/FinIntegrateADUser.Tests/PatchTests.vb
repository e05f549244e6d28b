Imports System.IO
Imports Xunit

Public Class PatchTests
    ' Writes the version file the way clsFinintegrateADUserPatch.UpdateVersion does: one
    ' M_Version row, with its schema.
    Private Sub WriteVersion(ByVal sFolder As String, ByVal sVersion As String, ByVal sPatchVersion As String)
        Using oDs As New DataSet, dtVersion As New DataTable("M_Version")
            dtVersion.Columns.Add("Version", GetType(String))
            dtVersion.Columns.Add("PatchVersion", GetType(String))
            dtVersion.Rows.Add(sVersion, sPatchVersion)
            oDs.Tables.Add(dtVersion)
            oDs.WriteXml(Path.Combine(sFolder, "FinIntegrateADUser_Infor.lic"), XmlWriteMode.WriteSchema)
        End Using
    End Sub

    <Fact>
    Public Sub VersionCheckAcceptsAnOlderVersionAndRefusesANewerOrMixedOne()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sFolder)
        Try
            Using frm As New FinIntegrateADUserPatch.FinIntegrateADUserPatch, answer As New MessageBoxAnswer("OK")
                frm.Controls("txtLocation").Text = sFolder
                Dim clsPatch As New FinIntegrateADUserPatch.clsFinintegrateADUserPatch

                ' Each check as btnPatch_Click makes it: the flag cleared first.
                WriteVersion(sFolder, "1.0.0", "1.0.0")
                clsPatch.blnMoreLatestVersion = False
                Assert.True(clsPatch.CheckPrevousVersion(frm))
                Assert.False(clsPatch.blnMoreLatestVersion)

                WriteVersion(sFolder, "1.4.0", "1.4.0")
                clsPatch.blnMoreLatestVersion = False
                Assert.False(clsPatch.CheckPrevousVersion(frm))
                Assert.True(clsPatch.blnMoreLatestVersion)

                WriteVersion(sFolder, "1.4.0", "1.0.0")
                clsPatch.blnMoreLatestVersion = False
                Assert.False(clsPatch.CheckPrevousVersion(frm))
                Assert.False(clsPatch.blnMoreLatestVersion)

                Assert.Equal(0, answer.Count)
            End Using
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub PatchWritesTheEmbeddedFilesAndTheNewVersion()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim sFiles() As String = {"FinIntegrateADUser.exe", "FinIntegrateADUserControl.dll", "FinIntegrateADUserBusiness.dll"}
        Directory.CreateDirectory(sFolder)
        Try
            ' An installed 1.0.0 whose program files differ from the patch's.
            For Each sFile As String In sFiles
                File.WriteAllText(Path.Combine(sFolder, sFile), "1.0.0")
            Next
            WriteVersion(sFolder, "1.0.0", "1.0.0")

            Using frm As New FinIntegrateADUserPatch.FinIntegrateADUserPatch
                frm.Controls("txtLocation").Text = sFolder
                Using answer As New MessageBoxAnswer("OK")
                    Call New FinIntegrateADUserPatch.clsFinintegrateADUserPatch().PatchApplication(frm)
                    Assert.Equal(1, answer.Count)
                    Assert.Equal("The patch completed successfully.", answer.Text)
                End Using
            End Using

            Dim rmPatch As New System.Resources.ResourceManager("FinIntegrateADUserPatch.Resources", GetType(FinIntegrateADUserPatch.FinIntegrateADUserPatch).Assembly)
            For Each sFile As String In sFiles
                Assert.Equal(DirectCast(rmPatch.GetObject(Path.GetFileNameWithoutExtension(sFile)), Byte()), File.ReadAllBytes(Path.Combine(sFolder, sFile)))
            Next
            Using oDs As New DataSet
                oDs.ReadXml(Path.Combine(sFolder, "FinIntegrateADUser_Infor.lic"))
                Dim drVersion As DataRow = oDs.Tables("M_Version").Rows.Cast(Of DataRow).Single()
                Assert.Equal("1.3.0", drVersion("Version"))
                Assert.Equal("1.3.0", drVersion("PatchVersion"))
            End Using
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub
End Class
