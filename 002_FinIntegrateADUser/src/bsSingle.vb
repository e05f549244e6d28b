''' <summary>
''' Declares the public class bsSingle with an empty body, so this declaration adds no fields or
''' methods.
''' </summary>
Public Class bsSingle

End Class
