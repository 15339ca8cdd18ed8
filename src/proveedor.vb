''' <summary>
''' Declares proveedor as a public class with no members here.
''' </summary>
Public Class proveedor

End Class
