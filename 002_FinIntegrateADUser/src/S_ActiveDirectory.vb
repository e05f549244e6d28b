' Edits four IP address boxes and a domain name, with loading, validation and saving done by one
' clsActiveDirectory instance. Every text change marks the form modified, and closing asks through
' clsData.gf_CloseForm whether to save. Saving runs a progress indicator on a background thread
' while validation and the save run on the UI thread, and the form closes itself only after a
' successful save.
Option Explicit On
Imports FinIntegrateADUserControl
Imports FinIntegrateADUserBusiness

Public Class S_ActiveDirectory

#Region "Global Variables"
    Private pclsActiveDirectory As New clsActiveDirectory
    Private mModified As clsData.Modified
    ''' <summary>
    ''' Passed to gf_IntializeForm at load; when True, the Shown handler closes the form at once.
    ''' </summary>
    Private blnCloseForm As Boolean
#End Region

#Region "Form Event"
    Private Sub S_ActiveDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Declaration
        With pclsActiveDirectory
            ' Filling the boxes can fire TextChanged and mark the form modified, so the flag is
            ' reset to None after this call.
            .gf_IntializeForm(txtIP1, txtIP2, txtIP3, txtIP4, txtDomainName, blnCloseForm)
        End With

        'Initializing
        mModified = clsData.Modified.None
    End Sub

    Private Sub S_ActiveDirectory_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If blnCloseForm Then
            Me.Close()
        End If
    End Sub
#End Region

#Region "Control Event"

#Region "ToolStrip"
    Private Sub ToolStrip_ToolBarbtnClose_Click() Handles ToolStrip.ToolBarbtnClose_Click
        ' Asking user for saving when data is modified 
        Dim dlgResult As Windows.Forms.DialogResult = clsData.gf_CloseForm(Me, mModified)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            ' On success the save closes the form itself; on failure the form stays open with the
            ' edits still marked modified.
            ToolStrip_ToolBarbtnSave_Click()
        ElseIf dlgResult = Windows.Forms.DialogResult.No Then
            ' The form has closed unsaved. After Cancel, or a save that failed, the edits are
            ' still pending and the next close asks again.
            mModified = clsData.Modified.None
        End If
    End Sub

    Private Sub txtbox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged, txtIP1.TextChanged, txtIP3.TextChanged, txtIP4.TextChanged, txtDomainName.TextChanged
        ' Any edit clears earlier validation errors and marks the data as unsaved.
        mdiForm.ErrorProvider.Clear()
        mModified = clsData.Modified.Modified
    End Sub

    Private Sub ToolStrip_ToolBarbtnSave_Click() Handles ToolStrip.ToolBarbtnSave_Click

        ' Declaration
        Dim blnValidate As Boolean
        Dim logicalthread As Threading.Thread

        With pclsActiveDirectory
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The progress indicator runs on its own thread, and DoEvents lets it start and the
            ' wait cursor paint before the blocking work begins.
            logicalthread = New Threading.Thread(AddressOf BackgroundProcessBar)
            logicalthread.Priority = System.Threading.ThreadPriority.Highest
            logicalthread.IsBackground = True
            logicalthread.Start()
            Application.DoEvents()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Application.DoEvents()
            ' Errors are reported through the shared ErrorProvider; False skips the save.
            blnValidate = .gf_Validate(mdiForm.ErrorProvider, txtIP1, txtIP2, txtIP3, txtIP4, txtDomainName)

            If blnValidate Then
                Dim blnSaved As Boolean = .gf_SaveRecord(txtIP1, txtIP2, txtIP3, txtIP4, txtDomainName)

                If blnSaved Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.[Default]
                    ' Each of the three exit paths restores the cursor and stops the progress
                    ' thread; only this one also closes the form.
                    gf_EndProcessBar(logicalthread)
                    Application.DoEvents()
                    Me.Close()
                Else
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.[Default]
                    gf_EndProcessBar(logicalthread)
                    Application.DoEvents()
                End If
            Else
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.[Default]
                gf_EndProcessBar(logicalthread)
                Application.DoEvents()
            End If
        End With
    End Sub
#End Region

#End Region

End Class
