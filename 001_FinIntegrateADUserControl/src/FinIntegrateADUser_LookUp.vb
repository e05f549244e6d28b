Imports System.ComponentModel

''' <summary>
''' A text box with a pick button. The button lists LookupDataBinding in frmLookUpDGV; the picked
''' row's ReturnValue column becomes the Text.
''' </summary>
Public Class FinIntegrateADUser_LookUp

    Public Enum intDataType
        CharVar
    End Enum

    Public Enum intQuerryType
        SingleTable
    End Enum

    ''' <summary>
    ''' Each control creates one pick form and reuses it for every pick; ShowDialog hides the form
    ''' rather than disposing it, so the handler attached in New stays valid.
    ''' </summary>
    Public frmLookUpDGV As New frmLookUp

    ''' <summary>
    ''' Raised when dgvLookUp has bound LookupDataBinding, so the host can style its columns.
    ''' </summary>
    Public Event DataCompleteBinding(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)

    Public Sub New()
        InitializeComponent()
        ' The handler is attached once here rather than on each click, so repeated picks do not
        ' stack handlers.
        AddHandler frmLookUpDGV.dgvLookUp.DataBindingComplete, AddressOf dgvLookUp_DataBindingComplete
    End Sub

#Region " Properties "
    ''' <summary>
    ''' btnLookUp_Click reads LookupDataBinding as the grid's source and ReturnValue as the name of
    ''' the column to copy back, so ReturnValue must name a column of that source or the cell lookup
    ''' throws.
    ''' </summary>
    <Category("FinIntegrateADUserControl")> Public Property LookupDataBinding As Object
    <Category("FinIntegrateADUserControl")> Public Property ReturnValue As String
    <Category("FinIntegrateADUserControl")> Public Property AddFormDescription As String
    <Category("FinIntegrateADUserControl")> Public Property AddFormName As String
    <Category("FinIntegrateADUserControl")> Public Property AllowTextValidating As Boolean
    <Category("FinIntegrateADUserControl")> Public Property assemblyName As String
    <Category("FinIntegrateADUserControl")> Public Property ConnectionString As String
    <Category("FinIntegrateADUserControl")> Public Property DataType As intDataType
    <Category("FinIntegrateADUserControl")> Public Property DecimalPoint As Integer
    <Category("FinIntegrateADUserControl")> Public Property IncludeField As String
    <Category("FinIntegrateADUserControl")> Public Property IncludeID As Boolean
    <Category("FinIntegrateADUserControl")> Public Property MaxLength As Integer
    <Category("FinIntegrateADUserControl")> Public Property OrderBy As String
    <Category("FinIntegrateADUserControl")> Public Property QuerryType As intQuerryType
    <Category("FinIntegrateADUserControl")> Public Property RowsPerPage As Integer
    <Category("FinIntegrateADUserControl")> Public Property SetQuerry As String
    <Category("FinIntegrateADUserControl")> Public Property StarRankingField As String
    <Category("FinIntegrateADUserControl")> Public Property WhereClause As String

    ''' <summary>
    ''' Browsable and serialized, so the designer lists and saves Text; the value itself lives in
    ''' txtLookUp.
    ''' </summary>
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return txtLookUp.Text
        End Get
        Set(ByVal value As String)
            txtLookUp.Text = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Relays the inner box's change as this control's TextChanged, so host handlers fire both on
    ''' typing and when a pick sets Text.
    ''' </summary>
    Private Sub txtLookUp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLookUp.TextChanged
        OnTextChanged(e)
    End Sub

    Private Sub dgvLookUp_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)
        RaiseEvent DataCompleteBinding(sender, e)
    End Sub

    Private Sub btnLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookUp.Click
        ' The source is reassigned on every click, so a LookupDataBinding changed since the last
        ' pick is shown.
        frmLookUpDGV.dgvLookUp.DataSource = LookupDataBinding
        ' OK comes from a double-click on a data row in frmLookUp; any other close leaves Text
        ' unchanged.
        If frmLookUpDGV.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            If frmLookUpDGV.dgvLookUp.CurrentRow IsNot Nothing Then
                ' A DBNull cell becomes an empty string. For example, with ReturnValue
                ' "GroupName", the picked row's GroupName becomes the Text.
                Me.Text = Convert.ToString(frmLookUpDGV.dgvLookUp.CurrentRow.Cells(ReturnValue).Value)
            End If
        End If
    End Sub
End Class
