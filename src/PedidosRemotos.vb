''' <summary>
''' Declares the PedidosRemotos class, with no members of its own here.
''' </summary>
Public Class PedidosRemotos

End Class
