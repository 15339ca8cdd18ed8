''' <summary>
''' Declares the PagoProveedores class, with no members of its own here.
''' </summary>
Public Class PagoProveedores

End Class
