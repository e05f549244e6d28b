''' <summary>
''' The pick list of FinIntegrateADUser_LookUp: a double-click on a row picks it.
''' </summary>
Public Class frmLookUp

    Private Sub dgvLookUp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLookUp.CellDoubleClick
        If e.RowIndex >= 0 Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
