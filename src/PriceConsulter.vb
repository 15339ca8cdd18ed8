''' <summary>
''' Declares the PriceConsulter class, with no members of its own here.
''' </summary>
Public Class PriceConsulter

End Class
