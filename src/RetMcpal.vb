''' <summary>
''' An empty class declaration; nothing here holds state or runs code.
''' </summary>
Public Class RetMcpal

End Class
