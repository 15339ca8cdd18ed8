''' <summary>
''' An empty class body; it defines no members at all.
''' </summary>
Public Class Gastos

End Class
