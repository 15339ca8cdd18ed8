''' <summary>
''' Declares the public class AutoPagoPedido; its body declares no members.
''' </summary>
Public Class AutoPagoPedido

End Class
