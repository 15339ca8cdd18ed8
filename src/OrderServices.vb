Public Class OrderServices

End Class
