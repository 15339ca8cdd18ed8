''' <summary>
''' Declares this class with an empty body.
''' </summary>
Public Class InsumosInv

End Class
