''' <summary>
''' Lets the user choose the install folder of FinIntegrateADUser.exe and applies the patch there.
''' The folder defaults to a fixed path, and the checkbox switches between that default and a folder
''' the user types or browses to. The Load handler must prepare the shared gclsError first, because
''' every message goes through it. One clsFinintegrateADUserPatch instance serves all clicks. Its
''' CheckPrevousVersion result decides whether PatchApplication runs, and its blnMoreLatestVersion
''' flag picks which message is shown.
''' </summary>
Public Class FinIntegrateADUserPatch

    Dim pclsFinintegrateADUserPatch As New clsFinintegrateADUserPatch
    ''' <summary>
    ''' The load handler and the re-checked checkbox both write this path into txtLocation,
    ''' replacing any typed folder.
    ''' </summary>
    Dim strDefLocation = "C:\FinIntegrateADUser"



    Private Sub FinIntegrateADUserPatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Initialize the ErrorHandler Class for common messages.
        gf_ApplicationMain()

        '-- Conditions for control enable and disable
        Me.txtLocation.Enabled = False
        Me.btnBrowse.Enabled = False

        Me.chkDefault.Checked = True
        Me.txtLocation.Text = strDefLocation

    End Sub


    Private Sub btnPatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatch.Click
        Try
            ' Check if the exe exists at the chosen location
            If System.IO.File.Exists(Me.txtLocation.Text & "\FinIntegrateADUser.exe") = True Then
                With pclsFinintegrateADUserPatch
                    ' Reset on every click because the object is reused. The flag is read again
                    ' right after CheckPrevousVersion returns False.
                    .blnMoreLatestVersion = False

                    If Not .CheckPrevousVersion(Me) Then
                        If Not .blnMoreLatestVersion Then
                            ' The last argument, False, makes gf_ErrorHandler treat the text as a
                            ' resource key. A missing key shows "[?:CheckPreviousVersion]".
                            gclsError.gf_ErrorHandler("CheckPreviousVersion", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                        Else
                            gclsError.gf_ErrorHandler("LatestVersion", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                        End If
                    Else
                        Cursor.Current = Cursors.WaitCursor
                        .PatchApplication(Me)
                        Cursor.Current = Cursors.Default
                    End If

                End With
            Else
                gclsError.gf_ErrorHandler("InvalidLocation", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
            End If
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Cancelling the dialog leaves the current path unchanged.
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtLocation.Text = FolderBrowserDialog.SelectedPath
        Else
            Exit Sub
        End If
    End Sub

    Private Sub chkDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefault.CheckedChanged
        ' Unchecking keeps the current text, at first the default, and only makes it editable.
        If Not Me.chkDefault.Checked Then
            Me.txtLocation.Enabled = True
            Me.btnBrowse.Enabled = True
        Else
            Me.txtLocation.Text = strDefLocation
            Me.txtLocation.Enabled = False
            Me.btnBrowse.Enabled = False
        End If
    End Sub

End Class
