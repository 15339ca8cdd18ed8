''' <summary>
''' Empty class declaration without any members.
''' </summary>
Public Class Inscripciones

End Class
