''' <summary>
''' Declares usuariosf as a public class with no members here.
''' </summary>
Public Class usuariosf

End Class
