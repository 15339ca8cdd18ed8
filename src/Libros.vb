''' <summary>
''' A class that declares no members of its own.
''' </summary>
Public Class Libros

End Class
