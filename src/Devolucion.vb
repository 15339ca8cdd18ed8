Public Class Devolucion

End Class
