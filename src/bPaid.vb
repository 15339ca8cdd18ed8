''' <summary>
''' Declares bPaid as a public class with no members here.
''' </summary>
Public Class bPaid

End Class
