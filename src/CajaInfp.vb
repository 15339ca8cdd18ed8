''' <summary>
''' Declares CajaInfp as a public class with an empty body.
''' </summary>
Public Class CajaInfp

End Class
