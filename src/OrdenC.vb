Public Class OrdenC

End Class
