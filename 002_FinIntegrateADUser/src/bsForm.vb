''' <summary>
''' Declares bsForm, whose only member handles the base class's Load event with an empty body.
''' </summary>
Public Class bsForm

    Private Sub bsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
