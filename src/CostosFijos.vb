''' <summary>
''' Declares the public class CostosFijos, with no members in its body.
''' </summary>
Public Class CostosFijos

End Class
