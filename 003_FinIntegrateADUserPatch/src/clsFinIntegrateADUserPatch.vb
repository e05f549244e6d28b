' Checks the version pair recorded in the install folder's license file and, when that pair can be
' patched, overwrites the program's executable and DLLs with embedded copies and rewrites the file
' with the current pair. CheckPrevousVersion, UpdateApplication and UpdateVersion all build their
' paths from the form's txtLocation text, so it must hold the install folder before they run.
' PatchApplication starts a thread on BackgroundProcessBar, then calls UpdateApplication and
' UpdateVersion in that order, closing the splash through CloseSplash before it shows any result
' message. The four version fields are shared state: CheckPrevousVersion compares the file against
' them, and UpdateVersion writes the current pair back.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Threading
Imports System.Globalization

Public Class clsFinintegrateADUserPatch

    Structure LicenseStructure
        Dim Version As String
        Dim PatchVersion As String
    End Structure



    ''' <summary>
    ''' UpdateVersion writes this pair to the file; a file above both of these values sets
    ''' blnMoreLatestVersion.
    ''' </summary>
    Public FinIntegrateADUserVer As String = "1.3.0"
    Public patchVer As String = "1.3.0"
    ''' <summary>
    ''' A file at or below both of these values passes the first test in CheckPrevousVersion.
    ''' </summary>
    Public PreviousADUserVer As String = "1.0.0"
    Public PreviouspatchVer As String = "1.0.0"
    Public myLicenseStructure As New LicenseStructure
    ''' <summary>
    ''' Only ever set to True here, when both file values exceed the current pair; nothing in this
    ''' class resets it.
    ''' </summary>
    Public blnMoreLatestVersion As Boolean


    ''' <summary>
    ''' Each row overwrites the result, so with several rows the last one decides; a missing
    ''' M_Version table or an empty one gives False.
    ''' </summary>
    Public Function CheckPrevousVersion(ByRef inForm As FinIntegrateADUserPatch) As Boolean


        Dim dtPrevData As Object, dtDataRow As DataRow
        Dim strFilename As String
        Dim oFs As FileStream
        Dim oDs As DataSet
        Dim datFormatInfo As DateTimeFormatInfo
        Dim SysCulture As CultureInfo
        Dim strShortDatePattern As String

        Try

            dtPrevData = New DataTable
            oDs = New DataSet

            CheckPrevousVersion = True

            'SET THE SHORT DATE PATTERN NECESSARY FOR DATE HANDLING

            'GET THE SYSTEM CULTURE
            SysCulture = New CultureInfo(System.Globalization.CultureInfo.CurrentCulture.ToString)

            'GET THE SHORT DATE PATTERN
            datFormatInfo = SysCulture.DateTimeFormat

            strShortDatePattern = datFormatInfo.ShortDatePattern

            ' The folder text is joined with a backslash, so C:\App gives
            ' C:\App\FinIntegrateADUser_Infor.lic; FileMode.Open throws if the file is absent,
            ' which lands in the Catch.
            strFilename = inForm.txtLocation.Text + "\FinIntegrateADUser_Infor.lic"


            oFs = New FileStream(strFilename, FileMode.Open)
            Try
                oDs.ReadXml(oFs)
            Finally
                ' Closing in Finally frees the file handle even when ReadXml fails on malformed
                ' content.
                oFs.Close()
            End Try

            If oDs.Tables.IndexOf("M_Version") = -1 Then
                CheckPrevousVersion = False
                Exit Function
            End If

            dtPrevData = oDs.Tables(oDs.Tables.IndexOf("M_Version"))

            If dtPrevData.rows.count > 0 Then
                For iCount As Integer = 0 To dtPrevData.Rows.Count - 1
                    dtDataRow = dtPrevData.Rows(iCount)
                    With dtDataRow
                        myLicenseStructure.Version = .Item("Version")
                        myLicenseStructure.PatchVersion = .Item("PatchVersion")
                        ' Versions are compared part by part as numbers, so 1.10.0 is above 1.3.0.
                        Dim verVersion As New Version(myLicenseStructure.Version), verPatchVersion As New Version(myLicenseStructure.PatchVersion)
                        ' For example, 1.0.0/1.0.0 passes here, and 1.2.0/1.2.0 passes the next
                        ' test. 2.0.0/2.0.0 fails and flags a newer version. 2.0.0/1.0.0 fails
                        ' without the flag, since only one value is above. Version needs at least
                        ' major.minor, so a value such as 1 throws into the Catch.
                        If verVersion <= New Version(PreviousADUserVer) And verPatchVersion <= New Version(PreviouspatchVer) Then
                            CheckPrevousVersion = True
                        Else
                            If verVersion <= New Version(FinIntegrateADUserVer) And verPatchVersion <= New Version(patchVer) Then
                                CheckPrevousVersion = True
                            ElseIf verVersion > New Version(FinIntegrateADUserVer) And verPatchVersion > New Version(patchVer) Then
                                CheckPrevousVersion = False
                                blnMoreLatestVersion = True
                            Else
                                CheckPrevousVersion = False
                            End If
                        End If
                    End With
                Next
            Else
                CheckPrevousVersion = False
            End If

        Catch ex As Exception
            ' A version file that cannot be read gives no version to patch from.
            CheckPrevousVersion = False
            gclsError.gf_ErrorHandler(ex, True)
        End Try

    End Function
    ''' <summary>
    ''' A failure in UpdateApplication stops the run before UpdateVersion is tried. The bar is reset
    ''' to 0 after an UpdateApplication failure and after success.
    ''' </summary>
    Public Sub PatchApplication(ByRef inForm As FinIntegrateADUserPatch)
        Try


            ' A maximum of 6 matches the increment of 1 in UpdateApplication plus the 5 added
            ' after UpdateVersion, so the bar is full just before the success message.
            inForm.progressFinDeferTax.Maximum = 6
            inForm.progressFinDeferTax.Value = 0

            Dim myThread As Thread = Nothing
            myThread = New Thread(New ThreadStart(AddressOf BackgroundProcessBar))
            myThread.Priority = ThreadPriority.Highest
            myThread.IsBackground = True
            myThread.Start()

            ' DoEvents lets the form repaint, because the file writes below run on the UI thread.
            System.Windows.Forms.Application.DoEvents()

            If Not UpdateApplication(inForm) Then
                CloseSplash(myThread)
                gclsError.gf_ErrorHandler("PatchFailed", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                inForm.progressFinDeferTax.Value = 0
                Exit Sub
            End If

            If Not UpdateVersion(inForm) Then
                CloseSplash(myThread)
                gclsError.gf_ErrorHandler("PatchFailed", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                Exit Sub
            End If

            inForm.progressFinDeferTax.Increment(5)
            System.Windows.Forms.Application.DoEvents()

            CloseSplash(myThread)
            gclsError.gf_ErrorHandler("PatchSuccess", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            inForm.progressFinDeferTax.Value = 0
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try

    End Sub

    ' Under Mono, a Close before the splash has its window, or a message box shown before the
    ' splash thread has closed it, leaves the splash open and modal, locking the patch form.
    Private Sub CloseSplash(ByVal myThread As Thread)
        ' Waits up to 5000 ms for SplashFrom to exist and own a window handle; Close is called
        ' whether or not the wait succeeded.
        SpinWait.SpinUntil(Function() SplashFrom IsNot Nothing AndAlso SplashFrom.IsHandleCreated, 5000)
        SplashFrom.Close()
        ' Waits up to 5 seconds for the splash thread to end, so the following message box appears
        ' after it; a timeout returns without error.
        myThread.Join(5000)
    End Sub

    ''' <summary>
    ''' Each WriteAllBytes replaces any existing file, so if a later write fails the earlier files
    ''' stay replaced and the function returns False.
    ''' </summary>
    Private Function UpdateApplication(ByRef inForm As FinIntegrateADUserPatch) As Boolean

        'UPDATE THE APPLICATION.EXE AND UPDATE.DLL

        Try

            'CREATE .EXE FILE
            File.WriteAllBytes(inForm.txtLocation.Text + "\FinIntegrateADUser.exe", My.Resources.FinIntegrateADUser)

            File.WriteAllBytes(inForm.txtLocation.Text + "\FinIntegrateADUserControl.dll", My.Resources.FinIntegrateADUserControl)

            'CREATE BUSINESS.DLL FILE
            File.WriteAllBytes(inForm.txtLocation.Text + "\FinIntegrateADUserBusiness.dll", My.Resources.FinIntegrateADUserBusiness)

            inForm.progressFinDeferTax.Increment(1)
            System.Windows.Forms.Application.DoEvents()

            UpdateApplication = True
        Catch ex As Exception
            UpdateApplication = False
            gclsError.gf_ErrorHandler(ex, True)
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the license file from scratch with one M_Version row holding the current pair.
    ''' WriteSchema embeds the table and column definitions, so the ReadXml in CheckPrevousVersion
    ''' finds them again. On an exception nothing is assigned, so the function returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function UpdateVersion(ByRef inForm As FinIntegrateADUserPatch) As Boolean

        Dim dtTempData As Object, dtCol As DataColumn, dtRow As DataRow
        Dim strFilename As String
        Dim oDs As DataSet

        Try

            dtTempData = New DataTable
            oDs = New DataSet

            strFilename = inForm.txtLocation.Text + "\FinIntegrateADUser_Infor.lic"
            dtTempData = New DataTable("M_Version")
            dtCol = New DataColumn("Version", GetType(String))

            dtTempData.Columns.Add(dtCol)
            dtCol = New DataColumn("PatchVersion", GetType(String))
            dtTempData.Columns.Add(dtCol)

            dtRow = dtTempData.NewRow
            dtRow.Item("Version") = FinIntegrateADUserVer
            dtRow.Item("PatchVersion") = patchVer
            dtTempData.Rows.Add(dtRow)

            oDs.Tables.Add(dtTempData)
            oDs.WriteXml(strFilename, XmlWriteMode.WriteSchema)

            UpdateVersion = True
            Exit Function

        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try

    End Function

End Class
