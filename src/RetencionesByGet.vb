''' <summary>
''' The class is declared with no members, so it does nothing here.
''' </summary>
Public Class RetencionesByGet

End Class
