''' <summary>
''' Created once by the program's gf_ApplicationMain; the program calls none of its members.
''' </summary>
Public Class clsCloseButtonRemove
End Class
