''' <summary>
''' Declares the class alone; it carries no state and no logic.
''' </summary>
Public Class RetencionesISLR

End Class
