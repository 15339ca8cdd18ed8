''' <summary>
''' Declares the PorFacturar class, with no members of its own here.
''' </summary>
Public Class PorFacturar

End Class
