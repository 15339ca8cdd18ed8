''' <summary>
''' Declares Vendedores as a public class with no members here.
''' </summary>
Public Class Vendedores

End Class
