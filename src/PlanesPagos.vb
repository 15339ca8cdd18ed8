''' <summary>
''' Declares the PlanesPagos class, with no members of its own here.
''' </summary>
Public Class PlanesPagos

End Class
