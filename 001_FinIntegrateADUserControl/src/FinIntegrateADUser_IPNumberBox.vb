''' <summary>
''' A text box for one part of an IP address: it takes digits only.
''' </summary>
Public Class FinIntegrateADUser_IPNumberBox
    Inherits System.Windows.Forms.TextBox

    Public Enum intNegative
        N
    End Enum

    Public Enum intDataType
        Normal
    End Enum

    Private pAllowNegative As intNegative = intNegative.N
    Private pDataType As intDataType = intDataType.Normal
    Private pDecimalPoint As Integer

#Region " Properties "
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property AllowNegative() As intNegative
        Get
            Return pAllowNegative
        End Get
        Set(ByVal value As intNegative)
            pAllowNegative = value
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property DataType() As intDataType
        Get
            Return pDataType
        End Get
        Set(ByVal value As intDataType)
            pDataType = value
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property DecimalPoint() As Integer
        Get
            Return pDecimalPoint
        End Get
        Set(ByVal value As Integer)
            pDecimalPoint = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Digits and control keys such as Backspace pass; every other character is refused.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub
End Class
