''' <summary>
''' Declares a class whose body holds nothing.
''' </summary>
Public Class ImportProdfromfiles

End Class
