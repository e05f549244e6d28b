Public Class clsData
    ''' <summary>
    ''' The edit state of a screen: Yes, Modified and Changed mean unsaved changes.
    ''' </summary>
    Public Enum Modified
        No
        Yes
        None
        Modified
        NoChange
        Changed
    End Enum

    Private Shared Function IsUnsaved(ByVal mModified As Modified) As Boolean
        Return mModified = Modified.Yes Or mModified = Modified.Modified Or mModified = Modified.Changed
    End Function

    ''' <summary>
    ''' With unsaved changes asks Yes/No/Cancel: Yes is returned for the caller to save, No closes
    ''' frm, Cancel keeps it open. With nothing unsaved frm is closed.
    ''' </summary>
    Public Shared Function gf_CloseForm(ByVal frm As Form, ByVal mModified As Modified) As DialogResult
        Dim dlgResult As DialogResult = DialogResult.No
        If IsUnsaved(mModified) Then
            dlgResult = gclsError.gf_ErrorHandler("SaveChanges", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, False)
        End If
        If dlgResult = DialogResult.No Then
            frm.Close()
        End If
        Return dlgResult
    End Function

    ''' <summary>
    ''' With unsaved changes asks Yes/No and returns the answer; otherwise No.
    ''' </summary>
    Public Shared Function gf_CloseForm(ByVal mModified As Modified) As DialogResult
        If IsUnsaved(mModified) Then
            Return gclsError.gf_ErrorHandler("SaveChanges", MessageBoxButtons.YesNo, MessageBoxIcon.Question, False)
        End If
        Return DialogResult.No
    End Function
End Class
