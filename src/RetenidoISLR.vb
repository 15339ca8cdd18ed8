''' <summary>
''' Declares the class with no members, state or behaviour of its own.
''' </summary>
Public Class RetenidoISLR

End Class
