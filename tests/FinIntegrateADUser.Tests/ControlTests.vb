Imports FinIntegrateADUserControl
Imports Xunit

Public Class ControlTests
    <Fact>
    Public Sub IPNumberBoxRefusesALetterAndTakesADigit()
        ' The box is placed on a form before its key handling is driven.
        Using frm As New Form, txtIP As New FinIntegrateADUser_IPNumberBox
            frm.Controls.Add(txtIP)
            Dim eLetter As New KeyPressEventArgs("a"c)
            Dim eDigit As New KeyPressEventArgs("7"c)
            ' OnKeyPress is protected, so it is reached through reflection with the same event
            ' arguments that a real key press would carry.
            Invoke(txtIP, "OnKeyPress", eLetter)
            Invoke(txtIP, "OnKeyPress", eDigit)
            ' Handled set to True means the letter is swallowed; the digit is left to pass into
            ' the text.
            Assert.True(eLetter.Handled)
            Assert.False(eDigit.Handled)
        End Using
    End Sub

    <Fact>
    Public Sub LookUpPickPutsTheReturnValueIntoTextAfterBinding()
        Dim dtbl As New DataTable
        dtbl.Columns.Add("GroupCode") : dtbl.Columns.Add("GroupName")
        dtbl.Rows.Add("GF001", "Head Office") : dtbl.Rows.Add("GF002", "North Branch")
        ' The timer ticks on the UI thread every 50 ms while the pick list is up, and it is what
        ' picks the row.
        Using frm As New Form, lookup As New FinIntegrateADUser_LookUp, tmr As New Timer With {.Interval = 50}
            Dim iBound As Integer, iTextChanged As Integer
            AddHandler lookup.DataCompleteBinding, Sub(sender, e) iBound += 1
            AddHandler lookup.TextChanged, Sub(sender, e) iTextChanged += 1
            ' ReturnValue names the column whose value ends up in Text, here GroupName rather than
            ' GroupCode.
            lookup.LookupDataBinding = dtbl
            lookup.ReturnValue = "GroupName"
            frm.Controls.Add(lookup)
            frm.Show()
            ' Once the pick list is up, its second row is double-clicked.
            AddHandler tmr.Tick, Sub()
                                     ' Ticks that come before the list is visible do nothing.
                                     If Not lookup.frmLookUpDGV.Visible Then Exit Sub
                                     ' The timer is stopped first, so a later tick cannot
                                     ' double-click a second time.
                                     tmr.Stop()
                                     With lookup.frmLookUpDGV.dgvLookUp
                                         ' The current cell is moved to row 1, so the double-click
                                         ' acts on the second row, GF002 / North Branch.
                                         .CurrentCell = .Rows(1).Cells(0)
                                         Invoke(lookup.frmLookUpDGV.dgvLookUp, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 1))
                                     End With
                                 End Sub
            tmr.Start()
            ' PerformClick only returns after the pick is made, so the timer must do the
            ' double-click while the list is showing.
            DirectCast(lookup.Controls.Find("btnLookUp", True)(0), Button).PerformClick()
            ' Text takes the GroupName of row 1, not its code.
            Assert.Equal("North Branch", lookup.Text)
            Assert.True(iBound > 0)
            ' The pick sets Text exactly once.
            Assert.Equal(1, iTextChanged)
        End Using
    End Sub

    <Fact>
    Public Sub SummaryGridRaisesAddAndDoubleClick()
        Using frm As New Form, dgv As New FinIntegrateADUser_DataGridView_Ext
            Dim iAdd As Integer, iDoubleClick As Integer
            AddHandler dgv.labelAdd_Click, Sub() iAdd += 1
            AddHandler dgv.DGV_Ext_CellDoubleClick, Sub() iDoubleClick += 1
            dgv.dgvData.Columns.Add("UserLogin", "UserLogin")
            dgv.dgvData.Rows.Add("jsmith")
            frm.Controls.Add(dgv)
            frm.Show()
            ' The Add label is found by name anywhere in the control's tree and clicked through
            ' its protected OnClick.
            Invoke(dgv.Controls.Find("lblAdd", True)(0), "OnClick", EventArgs.Empty)
            Invoke(dgv.dgvData, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal(1, iAdd)
            Assert.Equal(1, iDoubleClick)
        End Using
    End Sub

    ''' <summary>Calls a control's protected On... method, as the control's own input would.</summary>
    Friend Shared Sub Invoke(ByVal ctl As Control, ByVal sMethod As String, ByVal e As EventArgs)
        ' Finds the non-public instance overload whose single parameter is exactly e's runtime
        ' type, for example OnKeyPress(KeyPressEventArgs). If the types do not match, GetMethod
        ' returns Nothing and Invoke throws.
        ctl.GetType().GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(ctl, New Object() {e})
    End Sub
End Class
