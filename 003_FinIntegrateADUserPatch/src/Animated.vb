''' <summary>
''' Places the form near the lower-right corner of the primary screen's working area when it loads.
''' </summary>
Public Class Animated

    Private Sub Animated_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 10, Screen.PrimaryScreen.WorkingArea.Height - 70)
    End Sub
End Class
