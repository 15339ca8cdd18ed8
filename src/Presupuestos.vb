''' <summary>
''' Declares the Presupuestos class, with no members of its own here.
''' </summary>
Public Class Presupuestos

End Class
