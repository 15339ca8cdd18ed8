''' <summary>
''' Declares the class only; no fields, methods or event handlers follow.
''' </summary>
Public Class RetMcpalEmite

End Class
