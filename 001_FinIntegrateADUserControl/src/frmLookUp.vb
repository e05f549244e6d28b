''' <summary>
''' The pick list of FinIntegrateADUser_LookUp: a double-click or Enter on a row picks it.
''' </summary>
Public Class frmLookUp

    Private Sub dgvLookUp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLookUp.CellDoubleClick
        If e.RowIndex >= 0 Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub dgvLookUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvLookUp.KeyDown
        If e.KeyCode = Keys.Enter And dgvLookUp.CurrentRow IsNot Nothing Then
            e.Handled = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
