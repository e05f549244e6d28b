''' <summary>
''' The menu inside the main window: one tab per area, built on load.
''' </summary>
Public Class M_Menu

    Private Sub M_Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gclsMain.createMenu(TabMenu, Me)
    End Sub
End Class
