''' <summary>
''' Declares Traslados as a public class with no members here.
''' </summary>
Public Class Traslados

End Class
