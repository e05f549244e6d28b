''' <summary>
''' A summary grid with a title bar and an Add link; the host fills dgvData.
''' </summary>
Public Class FinIntegrateADUser_DataGridView_Ext
    Private pAddFormName As String
    Private pAddFormDescription As String

#Region " Properties "
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property DGVTitle() As String
        Get
            ' The title has no field of its own: it is stored in, and read back from, lblTitle.
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property DGVRowSelectionColor() As Color
        Get
            ' This reads and writes the grid's default cell style, so the colour shows on selected
            ' cells that carry no selection colour of their own.
            Return dgvData.DefaultCellStyle.SelectionBackColor
        End Get
        Set(ByVal value As Color)
            dgvData.DefaultCellStyle.SelectionBackColor = value
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property AddFormName() As String
        Get
            Return pAddFormName
        End Get
        Set(ByVal value As String)
            pAddFormName = value
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property AddFormDescription() As String
        Get
            Return pAddFormDescription
        End Get
        Set(ByVal value As String)
            pAddFormDescription = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Neither event carries arguments, so a handler must read the grid itself, for example
    ''' dgvData.CurrentRow, to learn what was chosen.
    ''' </summary>
    Public Event labelAdd_Click()
    Public Event DGV_Ext_CellDoubleClick()

    Private Sub lblAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdd.Click
        RaiseEvent labelAdd_Click()
    End Sub

    ''' <summary>
    ''' This is raised for every double-click the grid reports, header cells included, since the row
    ''' index in e is not checked here.
    ''' </summary>
    Private Sub dgvData_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellDoubleClick
        RaiseEvent DGV_Ext_CellDoubleClick()
    End Sub
End Class
