' Stand-in for the vendor's password-reset-key check (not the real check): the product holds no
' way to compute the key that the vendor's support issues for a reset code, so every key is
' refused. Linked into FinIntegrateADUserBusiness.
Friend Class clsResetKey
    Friend Shared Function gf_CheckKey(ByVal sResetCode As String, ByVal sKey As String) As Boolean
        Return False
    End Function
End Class
