Imports FinIntegrateADUserControl
Imports Xunit

Public Class ControlTests
    <Fact>
    Public Sub IPNumberBoxRefusesALetterAndTakesADigit()
        Using frm As New Form, txtIP As New FinIntegrateADUser_IPNumberBox
            frm.Controls.Add(txtIP)
            Dim eLetter As New KeyPressEventArgs("a"c)
            Dim eDigit As New KeyPressEventArgs("7"c)
            GetType(TextBox).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(txtIP, New Object() {eLetter})
            GetType(TextBox).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(txtIP, New Object() {eDigit})
            Assert.True(eLetter.Handled)
            Assert.False(eDigit.Handled)
        End Using
    End Sub

    <Fact>
    Public Sub MessageBoxIsAnswered()
        Using answer As New MessageBoxAnswer("No")
            Dim r = MessageBox.Show("hello there", "t", MessageBoxButtons.YesNo)
            Assert.Equal(DialogResult.No, r)
            Assert.Contains("hello", answer.Text)
        End Using
    End Sub
End Class
