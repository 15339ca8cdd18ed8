''' <summary>
''' Declares a class with no members, so it holds no state and has no behavior of its own.
''' </summary>
Public Class FiscalInf

End Class
