''' <summary>
''' Answers the next message box that the code under test shows, by clicking the button whose
''' text holds sAnswer ("OK", "Yes", "No", "Cancel"), so no test leaves a box waiting. The text of
''' the box is kept in Text.
''' </summary>
Public Class MessageBoxAnswer
    Implements IDisposable

    Private WithEvents tmrAnswer As New System.Windows.Forms.Timer With {.Interval = 50}
    Private psAnswer As String
    Public Text As String
    Public Count As Integer

    Public Sub New(ByVal sAnswer As String)
        psAnswer = sAnswer
        tmrAnswer.Start()
    End Sub

    Private Sub tmrAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAnswer.Tick
        For Each frm As Form In Application.OpenForms
            If frm.GetType().Name = "MessageBoxForm" Then
                ' Mono's message box paints its text from this field.
                Text = CStr(frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm))
                For Each ctl As Control In frm.Controls
                    If TypeOf ctl Is Button AndAlso ctl.Text.Replace("&", "") = psAnswer Then
                        Count += 1
                        DirectCast(ctl, Button).PerformClick()
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Stop()
        tmrAnswer.Dispose()
    End Sub
End Class
