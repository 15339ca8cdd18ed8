''' <summary>
''' Declares the class alone, with no members or behaviour defined here.
''' </summary>
Public Class RepCempresas

End Class
