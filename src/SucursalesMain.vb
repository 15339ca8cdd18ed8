Public Class SucursalesMain

End Class
