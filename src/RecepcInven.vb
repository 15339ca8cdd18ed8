''' <summary>
''' Declares the class only; it defines no fields, methods or handlers.
''' </summary>
Public Class RecepcInven

End Class
