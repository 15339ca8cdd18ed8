''' <summary>
''' Declares CuponOferta as a public class; the body holds no members.
''' </summary>
Public Class CuponOferta

End Class
