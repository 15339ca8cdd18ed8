''' <summary>
''' Declares the public class CajaChica, whose body holds no members.
''' </summary>
Public Class CajaChica

End Class
