''' <summary>
''' The main window: the screens open inside it, after the login box that it shows on load.
''' </summary>
Public Class mdiForm

    Private Sub mdiForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gf_ApplicationMain()
        S_Login.Show(Me)
    End Sub
End Class
