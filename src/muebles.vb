''' <summary>
''' Declares muebles as a public class with no members here.
''' </summary>
Public Class muebles

End Class
