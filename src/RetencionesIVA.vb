''' <summary>
''' Only the class declaration; no fields, methods or handlers are defined.
''' </summary>
Public Class RetencionesIVA

End Class
