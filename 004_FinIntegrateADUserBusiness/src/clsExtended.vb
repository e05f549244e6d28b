Public Class clsExtended
    ''' <summary>
    ''' A database value as text: "" for Nothing or DBNull.
    ''' </summary>
    Public Shared Function IsDBStrNull(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return value.ToString()
    End Function
End Class
